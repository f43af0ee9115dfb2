' Validates the header fields of a new sales order in a fixed sequence and reports the first
' problem found as an ORDERERROR holding a flag and a short description. Every check is wrapped in
' a test that the flag is still False, so once one check fails the later ones are skipped and
' their IDs are not refreshed. Along the way, typed text is resolved into database IDs through
' GetID and stored in the form's shared fields, such as iSalesPersonID, iDefRangeID and iLevel1ID
' to iLevel7ID, with a result of 0 treated as no match. The function also writes back to the form:
' blank range and carcass boxes get "NOT REQUIRED", item-level boxes are copied or cleared, and
' the order-items grid ends with its focus moved. The shared ID fields are therefore only fully
' refreshed after a result whose bERROR is False.
Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' A new ORDERERROR is built on each call, and ERRORDESC names the missing or unmatched item
    ''' rather than giving a full sentence, for example "Customer Ref" when the reference box is
    ''' blank.
    ''' </summary>
    Private Function CheckOrderForErrors() As ORDERERROR
        ' lNewID is scratch space shared by the range, carcass, handle and drawer-handle lookups;
        ' each block assigns it before reading it, so no value carries from one block into the
        ' next.
        Dim lNewID As Int64 = 0
        Dim mOrderError As New ORDERERROR

        mOrderError.bERROR = False
        mOrderError.ERRORDESC = ""

        If mOrderError.bERROR = False Then
            ' Customer and delivery address IDs are held as text in labels, and only the exact
            ' text "0" fails; these two checks come first, so a missing customer blocks every
            ' later lookup.
            If Me.lblCUSTID.Text = "0" Then
                mOrderError.bERROR = True
                mOrderError.ERRORDESC = "Valid Customer"
            End If
        End If
        If mOrderError.bERROR = False Then
            If Me.lblDELID.Text = "0" Then
                mOrderError.bERROR = True
                mOrderError.ERRORDESC = "Valid Delivery Address"
            End If
        End If
        If mOrderError.bERROR = False Then
            ' A blank sales person is allowed and stored as ID 0; otherwise the text must equal a
            ' staff member's forename, one space and surname, on a row with CANSELL=1.
            If Trim(Me.txtSalesPerson.Text) = "" Then
                iSalesPersonID = 0
            Else
                iSalesPersonID = GetID("SYSID", "s3STAFF", "FORENAME + ' ' + SURNAME='" + s3GBCode.CheckString(Me.txtSalesPerson.Text) + "' AND CANSELL=1")
                If iSalesPersonID = 0 Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Sales Person"
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            If Trim(txtContactPerson.Text) = "" Then
                iContactPersonID = 0
            Else
                ' The contact person is looked up with the same staff filter as the sales person,
                ' including CANSELL=1, so staff who cannot sell are rejected here too.
                iContactPersonID = GetID("SYSID", "s3STAFF", "FORENAME + ' ' + SURNAME='" + s3GBCode.CheckString(Me.txtContactPerson.Text) + "' AND CANSELL=1")
                If iContactPersonID = 0 Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Contact Person"
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            ' The customer reference is mandatory; because of Trim, a box holding only spaces
            ' counts as blank.
            If Trim(txtCustRef.Text) = "" Then
                mOrderError.bERROR = True
                mOrderError.ERRORDESC = "Customer Ref"
            End If
        End If
        If mOrderError.bERROR = False Then
            ' A blank default range is replaced by the text "NOT REQUIRED", which then has to pass
            ' the list and availability checks below like any other range name.
            If Trim(Me.txtDefRange.Text) = "" Then
                Me.txtDefRange.Text = "NOT REQUIRED"
            End If
        End If
        If mOrderError.bERROR = False Then
            If Trim(Me.txtDefRange.Text) = "" Then
                iDefRangeID = 0
                iItemRangeID = 0
                Me.txtItemRange.Text = ""
            Else
                ' The text must be one of the combo box's own items before the database is
                ' queried, so a typed value absent from the list fails without a lookup. On
                ' success, the default and item range IDs both take the same value, while
                ' txtItemRange is left as it is.
                If Me.txtDefRange.Properties.Items.Contains(Me.txtDefRange.Text) Then
                    lNewID = GetID("SYSID", "s3RANGES", "rRANGENAME='" + s3GBCode.CheckString(Me.txtDefRange.Text) + "' AND rAVAILABLE='True'")
                    If lNewID = 0 Then
                        mOrderError.bERROR = True
                        mOrderError.ERRORDESC = "Valid Default Range"
                        iDefRangeID = 0
                        iItemRangeID = 0
                        Me.txtItemRange.Text = ""
                    Else
                        iDefRangeID = lNewID
                        iItemRangeID = lNewID
                    End If
                Else
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Default Range"
                    iDefRangeID = 0
                    iItemRangeID = 0
                    Me.txtItemRange.Text = ""
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            ' As with the range, a blank carcass colour becomes "NOT REQUIRED"; unlike the range,
            ' no combo-list check follows, only a name lookup in s3COLOURS for an available
            ' colour.
            If Trim(txtDefCarcass.Text) = "" Then
                Me.txtDefCarcass.Text = "NOT REQUIRED"
            End If
        End If
        If mOrderError.bERROR = False Then
            If Trim(txtDefCarcass.Text) = "" Then
                iDefCarcassID = 0
                iItemCarcassID = 0
                Me.txtItemCarcass.Text = ""
            Else
                lNewID = GetID("SYSID", "s3COLOURS", "cNAME='" + s3GBCode.CheckString(txtDefCarcass.Text) + "' AND cAVAILABLE='True'")
                If lNewID = 0 Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Default Colour"
                    iDefCarcassID = 0
                    iItemCarcassID = 0
                    Me.txtItemCarcass.Text = ""
                Else
                    iDefCarcassID = lNewID
                    iItemCarcassID = lNewID
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            If Trim(Me.txtDefWorktop.Text) = "" Then
                iDefWorktopID = 0
            Else
                ' The worktop uses the same colour table as the carcass. The error text is built
                ' from LabelControl41's caption, so it matches whatever that screen label reads.
                iDefWorktopID = GetID("SYSID", "s3COLOURS", "cNAME='" + s3GBCode.CheckString(Me.txtDefWorktop.Text) + "' AND cAVAILABLE='True'")
                If (iDefWorktopID = 0) Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid " & LabelControl41.Text
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            ' A blank handle skips the block entirely, leaving iDefHandleID, iItemHandleID and
            ' txtItemHandle with whatever they held before this call.
            If Trim(Me.txtDefHandle.Text) = "" Then
                'DO NOTHING
            Else
                If Me.txtDefHandle.Properties.Items.Contains(Me.txtDefHandle.Text) Then
                    ' Handles resolve through stock codes: the text is matched against sOURCODE
                    ' and the sSTOCKID value is kept rather than a SYSID. On success,
                    ' txtItemHandle is set to the same text as the default handle.
                    lNewID = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & s3GBCode.CheckString(Me.txtDefHandle.Text) & "'")
                    If lNewID = 0 Then
                        mOrderError.bERROR = True
                        mOrderError.ERRORDESC = "Valid " & LabelControl42.Text
                        iDefHandleID = 0
                        iItemHandleID = 0
                        Me.txtItemHandle.Text = ""
                    Else
                        iDefHandleID = lNewID
                        iItemHandleID = lNewID
                        Me.txtItemHandle.Text = Me.txtDefHandle.Text
                    End If
                Else
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid " & LabelControl42.Text
                    iDefHandleID = 0
                    iItemHandleID = 0
                    Me.txtItemHandle.Text = ""
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            If Trim(Me.txtDefDrawerHandle.Text) = "" Then
                'DO NOTHING
            Else
                If Me.txtDefDrawerHandle.Properties.Items.Contains(Me.txtDefDrawerHandle.Text) Then
                    ' Drawer handles follow the handle rules step for step, using LabelControl43's
                    ' caption for the message and the drawer fields for the results.
                    lNewID = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & s3GBCode.CheckString(Me.txtDefDrawerHandle.Text) & "'")
                    If lNewID = 0 Then
                        mOrderError.bERROR = True
                        mOrderError.ERRORDESC = "Valid " & LabelControl43.Text
                        iDefDrawerHandleID = 0
                        iItemDrawerHandleID = 0
                        Me.txtItemDrawerHandle.Text = ""
                    Else
                        iDefDrawerHandleID = lNewID
                        iItemDrawerHandleID = lNewID
                        Me.txtItemDrawerHandle.Text = Me.txtDefDrawerHandle.Text
                    End If
                Else
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid " & LabelControl43.Text
                    iDefDrawerHandleID = 0
                    iItemDrawerHandleID = 0
                    Me.txtItemDrawerHandle.Text = ""
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            If Trim(Me.txtSourceMaster.Text) = "" Then
                'AN ENTRY IS NOT NECESSARY
                iSourceMasterID = 0
            Else
                ' The source master is optional, but a non-blank name must match a SOURCENAME in
                ' s3MARKETLEADS.
                iSourceMasterID = GetID("SYSID", "s3MARKETLEADS", "SOURCENAME='" + s3GBCode.CheckString(Me.txtSourceMaster.Text) + "'")
                If iSourceMasterID = 0 Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Source Master"
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            Dim lParentData As Int64
            ' bDetailEntry stays False when no master is chosen, so in that case the detail box is
            ' not checked at all.
            Dim bDetailEntry As Boolean = False

            ' When the master box was left empty, the branch above resets iSourceMasterID to 0.
            If iSourceMasterID = 0 Then
                'DO NOTHING AS DETAIL CANNOT BE POPULATED WITHOUT ENTRY IN MASTER LEVEL
            Else
                ' This query asks whether any lead row names the master as its SOURCEPARENT. A
                ' positive result means the master has detail entries, so a matching detail
                ' becomes required.
                lParentData = GetID("SOURCEPARENT", "s3MARKETLEADS", "SOURCEPARENT=" + iSourceMasterID.ToString)

                If lParentData > 0 Then
                    bDetailEntry = True
                End If
            End If
            If bDetailEntry Then
                ' The detail name must match a row under this specific master, so a detail that
                ' belongs to another master fails with "Valid Source Detail".
                iSourceDetailID = GetID("SYSID", "s3MARKETLEADS", "SOURCENAME='" + s3GBCode.CheckString(Me.txtSourceDetail.Text) + "' AND SOURCEPARENT=" + iSourceMasterID.ToString)
                If iSourceDetailID = 0 Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Source Detail"
                End If
            End If
        End If

        If mOrderError.bERROR = False Then
            If Trim(Me.txtPaymentMethod.Text) = "" Then
                'AN ENTRY IS NOT NECESSARY
                iPaymentMethodID = 0
            Else
                ' Payment method IDs come from the SYSORDERPAYMENTMETHOD column of
                ' agORDERPAYMENTMETHOD, not from a SYSID column.
                iPaymentMethodID = GetID("SYSORDERPAYMENTMETHOD", "agORDERPAYMENTMETHOD", "sPAYMENT='" + s3GBCode.CheckString(Me.txtPaymentMethod.Text) + "'")
                If iPaymentMethodID = 0 Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Payment Method"
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            If Trim(Me.txtCustAge.Text) = "" Then
                'DO NOTHING AS AN ENTRY IS NOT NECESSARY
            Else
                ' The age bracket is optional; when the box is blank, iCustAgeID is not touched.
                iCustAgeID = GetID("SYSID", "s3MARKETAGE", "sAGEGROUP='" + s3GBCode.CheckString(Me.txtCustAge.Text) + "'")
                If iCustAgeID = 0 Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Customer Age Bracket"
                End If
            End If
        End If
        ' Order type levels 1 to 7 are all mandatory, and each is matched on lDESC in its own
        ' s3ORDERTYPELEVELn table. They are checked in order from 1 to 7, with the free-of-charge
        ' and link-order checks placed between them.
        If mOrderError.bERROR = False Then
            If Trim(txtLevel1.Text) = "" Then
                mOrderError.bERROR = True
                mOrderError.ERRORDESC = "Valid Order Category(1)"
            Else
                iLevel1ID = GetID("SYSID", "s3ORDERTYPELEVEL1", "lDESC='" + s3GBCode.CheckString(txtLevel1.Text) + "'")
                If iLevel1ID = 0 Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Order Category(1)"
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            If Trim(txtLevel2.Text) = "" Then
                mOrderError.bERROR = True
                mOrderError.ERRORDESC = "Valid Order Type(2)"
            Else
                iLevel2ID = GetID("SYSID", "s3ORDERTYPELEVEL2", "lDESC='" + s3GBCode.CheckString(txtLevel2.Text) + "'")
                If iLevel2ID = 0 Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Order Type(2)"
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            If Trim(txtLevel3.Text) = "" Then
                mOrderError.bERROR = True
                mOrderError.ERRORDESC = "Valid Schedule Type (3)"
            Else
                iLevel3ID = GetID("SYSID", "s3ORDERTYPELEVEL3", "lDESC='" + s3GBCode.CheckString(txtLevel3.Text) + "'")
                If iLevel3ID = 0 Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Schedule Type (3)"
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            If Trim(txtLevel4.Text) = "" Then
                mOrderError.bERROR = True
                mOrderError.ERRORDESC = "Valid Charge Type(4)"
            Else
                iLevel4ID = GetID("SYSID", "s3ORDERTYPELEVEL4", "lDESC='" + s3GBCode.CheckString(txtLevel4.Text) + "'")
                If iLevel4ID = 0 Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Charge Type(4)"
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            ' Example: a level 4 text of "FOC" with a blank FOC1 box gives "Valid Charge Type(4)
            ' Free of Charge Reason". With any other level 4 value, the reason box is ignored and
            ' iFOC1ID is not set.
            If Trim(txtLevel4.Text) = "FOC" Then
                If Trim(txtFOC1.Text) = "" Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Charge Type(4) Free of Charge Reason"
                Else
                    iFOC1ID = GetID("SYSID", "s3ORDERFOCREASONS", "lDESC='" + s3GBCode.CheckString(txtFOC1.Text) + "'")
                    If iFOC1ID = 0 Then
                        mOrderError.bERROR = True
                        mOrderError.ERRORDESC = "Valid Charge Type(4) Free of Charge Reason"
                    End If
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            If Trim(txtLevel5.Text) = "" Then
                mOrderError.bERROR = True
                mOrderError.ERRORDESC = "Valid Cross Charge Type(5)"
            Else
                iLevel5ID = GetID("SYSID", "s3ORDERTYPELEVEL5", "lDESC='" + s3GBCode.CheckString(txtLevel5.Text) + "'")
                If iLevel5ID = 0 Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Cross Charge Type(5)"
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            ' Level 5 is compared with "FREE" without Trim, so only that exact text triggers the
            ' second reason check, which uses the same s3ORDERFOCREASONS table as level 4.
            If txtLevel5.Text = "FREE" Then
                If Trim(txtFOC2.Text) = "" Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Cross Charge Type(5) Free of Charge Reason"
                Else
                    iFOC2ID = GetID("SYSID", "s3ORDERFOCREASONS", "lDESC='" + s3GBCode.CheckString(txtFOC2.Text) + "'")
                    If iFOC2ID = 0 Then
                        mOrderError.bERROR = True
                        mOrderError.ERRORDESC = "Valid Cross Charge Type(5) Free of Charge Reason"
                    End If
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            If Trim(txtLevel6.Text) = "" Then
                mOrderError.bERROR = True
                mOrderError.ERRORDESC = "Valid New/Additional Code(6)"
            Else
                iLevel6ID = GetID("SYSID", "s3ORDERTYPELEVEL6", "lDESC='" + s3GBCode.CheckString(txtLevel6.Text) + "'")
                If iLevel6ID = 0 Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid New/Additional Code(6)"
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            ' For "ADDITIONAL", a link order number is required and may not equal the order's own
            ' number. For any other level 6 value, a link number is optional but, if entered, goes
            ' through the same CheckOrderForCust test.
            If txtLevel6.Text = "ADDITIONAL" Then
                If Trim(txtLinkOrder.Text) = "" Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid New/Additional Code(6) Link Order Number"
                Else
                    If txtLinkOrder.Text = iOrdNo Then
                        mOrderError.bERROR = True
                        mOrderError.ERRORDESC = "Link Order Number not the Same as the Order No"
                    Else
                        Dim bOrderExistsForCustomer As Boolean

                        ' A True result from CheckOrderForCust is reported as an invalid link
                        ' order for the customer.
                        bOrderExistsForCustomer = CheckOrderForCust()

                        If bOrderExistsForCustomer Then
                            mOrderError.bERROR = True
                            mOrderError.ERRORDESC = "Valid Link Order Number for the Customer"
                        End If
                    End If
                End If
            Else
                If Trim(txtLinkOrder.Text) = "" Then
                    'NOT AN ISSUE THAT A NUMBER IS NOT INPUT
                Else
                    Dim bOrderExistsForCustomer As Boolean

                    bOrderExistsForCustomer = CheckOrderForCust()

                    If bOrderExistsForCustomer Then
                        mOrderError.bERROR = True
                        mOrderError.ERRORDESC = "Valid Link Order Number for the Customer"
                    End If
                End If
            End If
        End If
        If mOrderError.bERROR = False Then
            If Trim(txtLevel7.Text) = "" Then
                mOrderError.bERROR = True
                mOrderError.ERRORDESC = "Valid Full/Sundry Code(7)"
            Else
                iLevel7ID = GetID("SYSID", "s3ORDERTYPELEVEL7", "lDESC='" + s3GBCode.CheckString(txtLevel7.Text) + "'")
                If iLevel7ID = 0 Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Valid Full/Sundry Code(7)"
                End If
            End If
        End If

        If mOrderError.bERROR = False Then
            'SORT OUT SALES ORDER HEADER DATA IF SPECIFIC TO COLLECTION IS SELECTED
            If rgCollDel.SelectedIndex = 0 Then 'COLLECTION
                ' Collection is index 0 of rgCollDel. A collection order needs a delivery address
                ' ID other than "0", checked here through lblDELADDID rather than lblDELID.
                If lblDELADDID.Text = "0" Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Delivery Address if you're going to use it as the Collection Address"
                End If
            End If
        End If

        If mOrderError.bERROR = False Then
            Dim iCnt As Int32 = 0
            ' When the grid has no rows, the loop body never runs and no item error can be raised.
            For iCnt = 0 To GridViewOrdItems.RowCount - 1
                ' Each row is focused in turn and the view's focused-row fore colour is tested;
                ' the first red result stops the loop with "Item Error". Focus stays on the last
                ' row visited.
                GridViewOrdItems.FocusedRowHandle = iCnt

                If GridViewOrdItems.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Red Then
                    mOrderError.bERROR = True
                    mOrderError.ERRORDESC = "Item Error"
                    Exit For
                End If
            Next iCnt
        End If

        ' The same object is returned whether or not a check failed. ERRORDESC is "" exactly when
        ' bERROR is False, since every failure message is non-empty.
        Return mOrderError
    End Function

End Class
