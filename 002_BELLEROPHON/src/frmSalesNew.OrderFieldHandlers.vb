' Event handlers for the sales order form that connect its order-detail controls to the database.
' They copy a customer's delivery address onto the order, look up drawer handles and collection
' customers, filter the order list by customer reference, and link items between this order and a
' linked order. The handlers share form state such as iOrdNo, myNewMode, bReturnsOrder and the
' drawer-handle ID fields. Several of them save a change with UpdateData, then call
' UpdateUserModified and GetUserUpdateInfo, and call RecChange only when bRecChanges is set. Text
' boxes pass Enter to their lookup or search button through PerformClick, so a keyed lookup runs
' the same code as a clicked one.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraEditors

Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the delivery tab from one of the customer's addresses flagged DELIVERY = 'Y', for the
    ''' customer whose ID is in lblCUSTID. Only the first row returned is read. Because rows are
    ''' sorted by DELADDID DESC, a customer with several delivery addresses gets the one with the
    ''' highest address SYSID.
    ''' </summary>
    Private Sub btnCopyFromCust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyFromCust.Click
        Dim strFields As String
        Dim rsAddress As ADODB.Recordset = Nothing
        Dim strTables As String, strSQLKey As String

        Try

            ' lblCUSTID holds 0 when no customer has been chosen. The label text is compared with
            ' 0 as a number, so text that cannot convert throws and ends in the Catch message.
            If lblCUSTID.Text <> 0 Then

                ' The RIGHT OUTER JOIN keeps address rows and brings in customer columns only
                ' where CUSTOMERID matches. The key below then limits the rows to this customer's
                ' delivery addresses.
                strTables = "s3CUSTOMER RIGHT OUTER JOIN s3CUSTOMERADDRESSES " & _
                        "ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID"

                ' Both tables have a SYSID column, so each gets an alias: CUSTSYSID for the
                ' customer and DELADDID for the address. The field reads and the ORDER BY below
                ' use these aliases.
                strFields = "*, s3CUSTOMER.SYSID AS CUSTSYSID, s3CUSTOMERADDRESSES.SYSID AS DELADDID"

                ' The ORDER BY is carried inside the key string, after the two filter conditions.
                strSQLKey = "(s3CUSTOMERADDRESSES.CUSTOMERID = " & lblCUSTID.Text & ") AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y') " & _
                            "ORDER BY DELADDID DESC"

                rsAddress = GetData(strTables, strFields, strSQLKey)

                ' When the customer has no delivery address, the user is told and no field on the
                ' form changes.
                If rsAddress.RecordCount > 0 Then


                    ' The delivery customer reference and lblDELID both take the customer SYSID.
                    ' Only lblDELADDID receives the address SYSID.
                    txtCustRefDel.Text = rsAddress("CUSTSYSID").Value                                        'UPDATES CUSTOMER REF. ON DELIVERY TAB. 
                    lblDELID.Text = rsAddress("CUSTSYSID").Value                                             'UPDATES DELID
                    lblDELADDID.Text = rsAddress("DELADDID").Value
                    txtCompanyName.Text = rsAddress("NAME").Value

                    ' Contact and address columns go through FixNull before being assigned to the
                    ' text boxes.
                    cboxContactTitleDel.Text = FixNull(rsAddress("CONTACTTITLE").Value)
                    txtContactForenameDel.Text = FixNull(rsAddress("CONTACTFORENAME").Value)
                    txtContactSurnameDel.Text = FixNull(rsAddress("CONTACTSURNAME").Value)

                    txtPlot.Text = FixNull(rsAddress("ADDRESS1").Value)
                    txtSite.Text = FixNull(rsAddress("ADDRESS2").Value)
                    txtLocalityDel.Text = FixNull(rsAddress("ADDRESS3").Value)
                    txtTownDel.Text = FixNull(rsAddress("ADDRESS4").Value)
                    txtCountyDel.Text = FixNull(rsAddress("ADDRESS5").Value)
                    txtPostCodeDel.Text = FixNull(rsAddress("POSTCODE").Value)
                    txtTelDel.Text = FixNull(rsAddress("TELNO").Value)
                    txtMobileDel.Text = FixNull(rsAddress("MOBILE").Value)
                    txtFaxDel.Text = FixNull(rsAddress("FAX").Value)
                    txtEmailDel.Text = FixNull(rsAddress("EMAIL").Value)

                    ' In new-order mode, the delivery customer and address IDs are written at once
                    ' to the s3ORDERS row for iOrdNo. Otherwise only the on-screen fields change
                    ' here.
                    If myNewMode = True Then
                        UpdateData("s3ORDERS", "DELID", lblDELID.Text, "SYSID=" & iOrdNo)
                        UpdateData("s3ORDERS", "DELADDID", lblDELADDID.Text, "SYSID=" & iOrdNo)
                        UpdateUserModified()
                    End If

                Else

                    cMsgBoxOK("Ok", "No Delivery Address was found for the Customer.", "Delivery Address", False, False)

                End If

            Else

                cMsgBoxOK("Ok", "You must choose a Customer to Copy From first.", "Customer Problem", False, False)

            End If

        Catch ex As Exception

            ' Any failure, in the query or in reading a column, ends here with one general
            ' message. Fields already filled before the failure keep their new values.
            cMsgBoxOK("Ok", "There was an Error Copying the Details.", "Error", False, False)

        Finally

            ' The recordset is closed only if it exists and is still open. A failure inside
            ' GetData therefore does not raise a second error in Finally.
            If rsAddress IsNot Nothing AndAlso rsAddress.State = ADODB.ObjectStateEnum.adStateOpen Then
                rsAddress.Close()
            End If

        End Try

    End Sub

    Private Sub btnUseReqDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseReqDate.Click

        ' Copies the picker's date into the text box with a two-digit day first, then a two-digit
        ' month, then the four-digit year.
        txtDelDate.Text = Format(dtpDelDate.Value, "dd/MM/yyyy")

    End Sub

    Private Sub btnUseAppDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseAppDate.Click

        txtReqAppDate.Text = Format(dtpReqAppDate.Value, "dd/MM/yyyy")

    End Sub

    Private Sub txtItemRange_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItemRange.KeyDown

        ' Enter runs the range lookup exactly as clicking its button would.
        If e.KeyValue = Windows.Forms.Keys.Enter Then
            btnLUItemRange.PerformClick()
        End If

    End Sub

    Private Sub txtItemRange_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemRange.TextChanged

    End Sub

    Private Sub txtItemCarcass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItemCarcass.KeyDown

        If e.KeyValue = Windows.Forms.Keys.Enter Then
            btnLUItemCarc.PerformClick()
        End If

    End Sub

    Private Sub txtItemCarcass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemCarcass.TextChanged

    End Sub

    Private Sub btnFindCustRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindCustRef.Click

        ' Blank or space-only text does nothing.
        If Trim(txtFindCustRef.Text) <> "" Then

            ' When the include-filter box is ticked, the reference condition is added with AND to
            ' the current view through RefreshView. Otherwise PopSalesOrders reloads the list with
            ' this condition as its ninth argument and every other filter empty. The % on both
            ' sides lets a partial reference match anywhere, so 123 matches AB1234.
            If chkboxIncFilter.Checked = True Then
                RefreshView("", " AND s3ORDERINFO.sCUSTREF LIKE '%" & CheckString(txtFindCustRef.Text) & "%'", False)
            Else
                PopSalesOrders("", "", "", "", "", "", "", "", "s3ORDERINFO.sCUSTREF LIKE '%" & CheckString(txtFindCustRef.Text) & "%'", "", "", "", "", "")
            End If

        End If

    End Sub

    Private Sub txtFindCustRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindCustRef.KeyDown

        ' Enter only starts the search when there is non-blank text, the same check the button
        ' handler makes.
        If Trim(txtFindCustRef.Text) <> "" Then

            If e.KeyValue = Windows.Forms.Keys.Enter Then

                btnFindCustRef.PerformClick()

            End If

        End If

    End Sub

    Private Sub txtFindCustRef_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindCustRef.TextChanged

    End Sub

    Private Sub txtActDelDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtActDelDate.TextChanged

    End Sub

    Private Sub txtInvVAT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' A True result from AllowNumOrDecimalPoint marks the key as handled, so the character is
        ' dropped.
        If AllowNumOrDecimalPoint(e.KeyChar, txtInvVAT) Then
            e.Handled = True
        End If

    End Sub


    Private Sub txtInvVAT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub chkOverrideVAT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOverrideVAT.CheckedChanged

        ' The override amount box is visible only while the override is ticked. Hiding it does not
        ' clear its text.
        txtOverrideVAT.Visible = chkOverrideVAT.Checked

    End Sub

    Private Sub txtOverrideVAT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOverrideVAT.KeyPress

        ' The override VAT box accepts only the keys that AllowNumOrDecimalPoint lets through. A
        ' True result suppresses the keystroke.
        If AllowNumOrDecimalPoint(e.KeyChar, txtOverrideVAT) Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtOverrideVAT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOverrideVAT.TextChanged

    End Sub

    Private Sub txtNonVATAppl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNonVATAppl.KeyPress

        ' Same key filter as the override VAT box, applied to the non-VAT amount.
        If AllowNumOrDecimalPoint(e.KeyChar, txtNonVATAppl) Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtNonVATAppl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNonVATAppl.TextChanged

    End Sub

    Private Sub cboxNonVATAppl_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxNonVATAppl.DropDown

        ' The options are refilled by PopVATOpts every time the list opens.
        PopVATOpts(cboxNonVATAppl, False, False)


    End Sub

    ''' <summary>
    ''' Key presses are marked handled here and in KeyPress, so the value is chosen from the list
    ''' rather than typed.
    ''' </summary>
    Private Sub cboxNonVATAppl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxNonVATAppl.KeyDown

        e.Handled = True

    End Sub

    Private Sub cboxNonVATAppl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxNonVATAppl.KeyPress

        e.Handled = True

    End Sub

    Private Sub cboxNonVATAppl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxNonVATAppl.SelectedIndexChanged

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnAddIntNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddIntNote.Click

        ' The new note goes above the existing notes. It is stamped with the logged-in user's name
        ' and the current time in 24-hour dd/MM/yyyy HH:mm:ss form and followed by a blank line.
        ' For example, user JS adding "Called" gives "JS : stamp - Called", two line breaks, then
        ' the old notes. txtAddIntNote is not cleared, so a second click adds the same text again.
        txtIntNote.Text = myDad.lbluser.Text & " : " & Format(Now, "dd/MM/yyyy HH:mm:ss") & " - " & _
            txtAddIntNote.Text & vbCrLf & vbCrLf & txtIntNote.Text

    End Sub

    Private Sub txtDefDrawerHandle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDefDrawerHandle.KeyDown

        If e.KeyValue = Windows.Forms.Keys.Enter Then
            btnLUDefDrawerHandle.PerformClick()
        End If

    End Sub

    Private Sub txtDefDrawerHandle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefDrawerHandle.TextChanged

        ' Emptying the box resets the default handle ID to 0, so an emptied box does not keep the
        ' previous handle's stock ID.
        If txtDefDrawerHandle.Text = "" Then iDefDrawerHandleID = 0

    End Sub

    Private Sub btnLUDefDrawerHandle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUDefDrawerHandle.Click

        Dim lngID As Long = 0, strSQL As String = ""
        Dim strBeg As String = ""
        ' Handle codes begin with H. Text that already starts with H is used as the search prefix;
        ' anything else falls back to plain H. So "H12" lists codes beginning H12, while "12"
        ' lists every H code.
        If Mid(txtDefDrawerHandle.Text, 1, 1) = "H" Then
            strBeg = txtDefDrawerHandle.Text
        Else
            strBeg = "H"
        End If
        ' Only published stock whose type code is '6' is offered, sorted by code. The lookup shows
        ' code, description and stock ID, and a returned ID of 0 is treated as no choice.
        strSQL = "SELECT sOURCODE,sSHORTDESC,sSTOCKID FROM s3STOCKDESCRIPTION" & _
                        " LEFT OUTER JOIN " & _
                        "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID" & _
                        " WHERE s3STOCKTYPES.sTYPECODE = '6' AND s3STOCKDESCRIPTION.sOURCODE LIKE '" & CheckString(strBeg) & "%' AND sPUBLISH='True' ORDER BY sOURCODE ASC"

        lngID = ShowLookUp(strSQL, "Code,Description,ID", txtDefDrawerHandle)

        ' A chosen default handle is also copied to the item handle's ID and text, so the item
        ' handle follows the default until it is looked up on its own.
        If lngID <> 0 Then
            iDefDrawerHandleID = lngID
            iItemDrawerHandleID = lngID
            txtItemDrawerHandle.Text = txtDefDrawerHandle.Text
        End If

    End Sub

    Private Sub txtItemDrawerHandle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtItemDrawerHandle.KeyPress

        ' Typing in the item handle box is blocked. Its text is set by the default-handle lookup
        ' or by the item-handle lookup button.
        e.Handled = True

    End Sub

    Private Sub txtItemDrawerHandle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemDrawerHandle.TextChanged

    End Sub

    ''' <summary>
    ''' Runs the same search as the default-handle lookup. A choice here sets only the item handle
    ''' ID and leaves the default untouched.
    ''' </summary>
    Private Sub btnLUItemDrawerHandle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUItemDrawerHandle.Click

        Dim lngID As Long = 0, strSQL As String = ""
        Dim strBeg As String = ""
        If Mid(txtItemDrawerHandle.Text, 1, 1) = "H" Then
            strBeg = txtItemDrawerHandle.Text
        Else
            strBeg = "H"
        End If
        strSQL = "SELECT sOURCODE,sSHORTDESC,sSTOCKID FROM s3STOCKDESCRIPTION" & _
                        " LEFT OUTER JOIN " & _
                        "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID" & _
                        " WHERE s3STOCKTYPES.sTYPECODE = '6' AND s3STOCKDESCRIPTION.sOURCODE LIKE '" & CheckString(strBeg) & "%' AND sPUBLISH='True' ORDER BY sOURCODE ASC"

        lngID = ShowLookUp(strSQL, "Code,Description,ID", txtItemDrawerHandle)

        If lngID <> 0 Then
            iItemDrawerHandleID = lngID
        End If

    End Sub

    ''' <summary>
    ''' Digits always pass. Once the text contains a decimal point, every other key except backspace
    ''' (code 8) is blocked. Before that, '.' and backspace are the only non-digit keys allowed. For
    ''' example, after typing 12 a '.' is accepted to give 12., and a second '.' is rejected.
    ''' </summary>
    Private Sub txtWtopDepth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWtopDepth.KeyPress

        If Not Char.IsNumber(e.KeyChar) Then
            If InStr(sender.text, ".", CompareMethod.Text) > 0 Then
                Dim intRet As Integer = Asc(e.KeyChar)
                If intRet.ToString <> 8 Then   'not a backspace
                    e.Handled = True 'only allow 1 decimal /point!
                End If
            Else
                If e.KeyChar <> "." Then
                    Dim intRet As Integer = Asc(e.KeyChar)
                    If intRet.ToString <> 8 Then   'not a backspace
                        e.Handled = True 'only allow 1 decimal /point!
                    End If
                End If
            End If
        End If


    End Sub

    Private Sub txtWtopDepth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWtopDepth.TextChanged

    End Sub

    Private Sub btnRemoveItemErrors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveItemErrors.Click

        ' A result of 1 from the Yes/No box goes ahead. Every error row for this order is deleted,
        ' the item list is reloaded, and the button is disabled.
        If cMsgBox("Yes", "No", "Are you sure you want to Remove the Items with Errors?", "Confirm Remove", False, False) = 1 Then
            DelData("s3ORDERDETAILERRORS", "eORDERID=" & iOrdNo)

            GetOrderItems()
            btnRemoveItemErrors.Enabled = False
        End If

    End Sub

    Private Sub chkCollection_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCollection.CheckedChanged

    End Sub

    Private Sub chkCollection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCollection.Click

        ' Ticking the box turns the order into a returns order only when CheckOrderForCust returns
        ' False. A True result unticks the box and warns that the link order does not belong to
        ' the customer.
        If chkCollection.Checked = True Then
            Dim bFail As Boolean = False

            If CheckOrderForCust() = True Then
                bFail = True
                chkCollection.Checked = False
                cMsgBoxOK("Ok", "The Link Order No you have Entered is not a valid one for the Customer.", "Link No Error", False, False)

            End If

            If Not bFail Then
                If txtActDelDate.Text <> "" Then
                    ' The default collection date is 28 days after the actual delivery date, and
                    ' is set only when that date has text. CDate parses using the machine's date
                    ' settings, so text those settings cannot read throws here.
                    txtCollectDate.Text = CDate(txtActDelDate.Text).AddDays(28)
                End If

                bReturnsOrder = True
                pCollection.Visible = True
                pCollectDate.Visible = True
                pCredit.Visible = True
                ' Column 22 of the items list shows the returned flag. A width of 65 shows the
                ' column and 0 hides it without removing it, so subitem positions stay the same
                ' for code that reads them by index.
                lviewItems.Columns(22).Width = 65

            End If
        Else
            ' Unticking clears the returns flag and hides the credit and collection panels. The
            ' collection date text is left as it was.
            bReturnsOrder = False
            pCredit.Visible = False
            pCollection.Visible = False
            pCollectDate.Visible = False
            lviewItems.Columns(22).Width = 0
        End If


    End Sub

    Private Sub rbUseOther_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUseOther.CheckedChanged

    End Sub

    Private Sub rbUseOther_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbUseOther.Click

        If rbUseOther.Checked = True Then
            ' The other-customer panel is shown only while "use other" is selected.
            pCollectionOther.Visible = True
        Else
            pCollectionOther.Visible = False
        End If

    End Sub

    Private Sub btnLUOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUOther.Click

        Dim iID As Long, strSQL As String

        ' The lookup runs only for non-blank text.
        If Trim(txtCustCollection.Text) <> "" Then

            iID = 0

            'CHECK OR SET CURSER TO BUSY/DEFAULT ONTO OBJECT 
            Cursor.Current = Cursors.WaitCursor

            ' One search text is matched five ways. It is tried as a numeric customer ID through
            ' Val, and as a substring of customer number, account number, name or postcode. Val
            ' gives 0 for text such as SMITH, so only the LIKE matches can find it, while 42 also
            ' matches customer 42 directly. The OR group sits in brackets, so the DELIVERY = 'Y'
            ' filter applies to every branch.
            strSQL = "SELECT s3CUSTOMER.CUSTOMERNO AS CUSTNO, s3CUSTOMER.ACCOUNTNO AS ACCNO, s3CUSTOMER.NAME AS CUSTNAME, "
            strSQL += "s3CUSTOMERADDRESSES.ADDRESS1, s3CUSTOMERADDRESSES.POSTCODE, s3CUSTOMERADDRESSES.SYSID AS ID "
            strSQL += "FROM s3CUSTOMER LEFT OUTER JOIN "
            strSQL += "s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID "
            strSQL += "WHERE (s3CUSTOMERADDRESSES.DELIVERY = 'Y') AND (s3CUSTOMERADDRESSES.CUSTOMERID = " & Val(txtCustCollection.Text).ToString & " OR "
            strSQL += "s3CUSTOMER.CUSTOMERNO LIKE '%" & CheckString(txtCustCollection.Text) & "%' OR "
            strSQL += "s3CUSTOMER.ACCOUNTNO LIKE '%" & CheckString(txtCustCollection.Text) & "%' OR "
            strSQL += "s3CUSTOMER.NAME LIKE '%" & CheckString(txtCustCollection.Text) & "%' OR "
            strSQL += "s3CUSTOMERADDRESSES.POSTCODE LIKE '%" & CheckString(txtCustCollection.Text) & "%') ORDER BY s3CUSTOMER.NAME"

            ' The ID column is the address SYSID, so lblCOLLDELID receives an address ID, not a
            ' customer ID. A return of 0 leaves the earlier value in place.
            iID = ShowLookUp(strSQL, "Cust No,Acc No,Name,Address1,PostCode,ID", txtCustCollection)

            If iID <> 0 Then
                lblCOLLDELID.Text = iID
            End If

            'SET THE CURSER BACK 
            Cursor.Current = Cursors.Default

        End If

    End Sub

    Private Sub rbUseDel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUseDel.CheckedChanged

    End Sub

    Private Sub rbUseDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbUseDel.Click

        ' Choosing the delivery address hides the other-customer panel. This handler does not
        ' clear lblCOLLDELID.
        pCollectionOther.Visible = False

    End Sub

    Private Sub Label57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label57.Click, Label123.Click

    End Sub

    Private Sub txtSO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSO.TextChanged

    End Sub

    Private Sub txtCustCollection_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustCollection.KeyDown

        ' Enter starts the collection lookup only when the box has non-blank text.
        If Trim(txtCustCollection.Text) <> "" Then
            If e.KeyValue = Windows.Forms.Keys.Enter Then
                btnLUOther.PerformClick()
            End If
        End If

    End Sub

    Private Sub txtCustCollection_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustCollection.TextChanged

    End Sub

    Private Sub tsReturned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsReturned.Click

        ' Only the first selected row is used. Subitem 18 holds the order-detail SYSID to update,
        ' and sRETURNED is written as the quoted text 'True'.
        If lviewItems.SelectedItems.Count <> 0 Then
            UpdateData("s3ORDERDETAIL", "sRETURNED", "'True'", "SYSID=" & lviewItems.SelectedItems(0).SubItems(18).Text)
            lviewItems.SelectedItems(0).SubItems(22).Text = "YES"   'TO STOP RELOADING OF TABLE 
        End If

    End Sub

    Private Sub tsNotReturned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsNotReturned.Click

        If lviewItems.SelectedItems.Count <> 0 Then
            ' Mirrors the Returned handler, writing the quoted text 'False' and showing NO in
            ' column 22.
            UpdateData("s3ORDERDETAIL", "sRETURNED", "'False'", "SYSID=" & lviewItems.SelectedItems(0).SubItems(18).Text)
            lviewItems.SelectedItems(0).SubItems(22).Text = "NO"   'TO STOP RELOADING OF TABLE 
        End If


    End Sub

    Private Sub txtCustBudget_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustBudget.TextChanged

    End Sub

    Private Sub btnUseDefRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseDefRange.Click

        ' Copies only the default range text into the item range box.
        txtItemRange.Text = txtDefRange.Text

    End Sub

    Private Sub btnUseDefCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseDefCol.Click

        txtItemCarcass.Text = txtDefCarcass.Text

    End Sub

    Private Sub cboxSOrdProg_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSOrdProg.DropDown
        ' Progress stages are listed by oORDER and reloaded from the table each time the list
        ' opens. oDESCRIPTION is the text shown.
        Dim strSQL As String = "SELECT * FROM s3ORDERPROGRESS ORDER BY oORDER ASC"

        PopComboBox(cboxSOrdProg, strSQL, "oDESCRIPTION", True)

    End Sub

    ''' <summary>
    ''' Typing is blocked here and in KeyPress, so the progress can only be picked from the list.
    ''' </summary>
    Private Sub cboxSOrdProg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxSOrdProg.KeyDown
        e.Handled = True

    End Sub

    Private Sub cboxSOrdProg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxSOrdProg.KeyPress
        e.Handled = True

    End Sub

    Private Sub cboxSOrdProg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSOrdProg.SelectedIndexChanged

    End Sub

    Private Sub btnUpdateCustRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateCustRef.Click

        ' CanUserAccess is given this form's name and the clicked control's name, so permission is
        ' checked per button. When it returns False, nothing is changed.
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then

            Try

                ' The reference is saved to s3ORDERINFO for this order. The modified stamp is then
                ' written and re-read before the change is logged, and the log entry is made only
                ' when bRecChanges is set.
                Dim strNewCustRef As String = CheckString(txtCustRef.Text)
                UpdateData("s3ORDERINFO", "sCUSTREF", "'" & strNewCustRef & "'", "sORDERID=" & iOrdNo)
                UpdateUserModified()

                GetUserUpdateInfo()

                If bRecChanges = True Then
                    RecChange("Changed the Customer Reference.")
                End If

                cMsgBoxOK("Ok", "The New Customer Reference has been Updated.", "Done", False, False)

            Catch ex As Exception

                cMsgBoxOK("Ok", "There was an Error Updating the New Customer Reference.", "Error", False, False)

            End Try

        End If

    End Sub

    Private Sub chkboxEmailMe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxEmailMe.CheckedChanged

        ' The three email options behave like radio buttons: ticking one clears the other two, and
        ' unticking leaves all three clear. Clearing a box fires its CheckedChanged handler, but
        ' with Checked False that handler does nothing, so the handlers do not call each other in
        ' a loop.
        If chkboxEmailMe.Checked = True Then
            chkboxEmailAck.Checked = False
            chkboxEmailEndUser.Checked = False
        End If

    End Sub

    Private Sub chkboxEmailAck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxEmailAck.CheckedChanged

        If chkboxEmailAck.Checked = True Then
            chkboxEmailMe.Checked = False
            chkboxEmailEndUser.Checked = False
        End If

    End Sub

    Private Sub chkboxEmailEndUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxEmailEndUser.CheckedChanged

        If chkboxEmailEndUser.Checked = True Then
            chkboxEmailMe.Checked = False
            chkboxEmailAck.Checked = False
        End If

    End Sub

    Private Sub btnShowToFollow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowToFollow.Click

        ' Centres the panel over the items list. For example, a list 600 wide and a panel 400 wide
        ' give a Left of 100.
        pLinkOrdItems.Left = (lviewItems.Width / 2) - (pLinkOrdItems.Width / 2)
        pLinkOrdItems.Top = (lviewItems.Height / 2) - (pLinkOrdItems.Height / 2)

        Dim rsData As New ADODB.Recordset
        Dim sSQL As String = "", iAvail As Integer


        ' Lists the items of the order whose number is taken from txtLinkOrder through Val,
        ' keeping only rows whose progress equals cnstMISSING, with a null progress counted as 0.
        ' s3ORDERDETAIL_1 is the row each item already points to through sTFITEMID, and its stock
        ' code comes back as LINKEDCODE. The outer joins leave LINKEDCODE null for unlinked rows.
        sSQL = "SELECT  s3ORDERDETAIL.SYSID, s3ORDERDETAIL.sITEM, s3ORDERDETAIL.sQTY, s3STOCKDESCRIPTION_1.sOURCODE, "
        sSQL += "s3STOCKDESCRIPTION_1.sSHORTDESC, s3RANGES.rRANGENAME, s3COLOURS.cNAME, s3ORDERDETAIL.sDETPROG, "
        sSQL += "s3ORDERDETAIL.sTFITEMID, s3STOCKDESCRIPTION.sOURCODE AS LINKEDCODE "
        sSQL += "FROM s3STOCKDESCRIPTION RIGHT OUTER JOIN "
        sSQL += "s3ORDERDETAIL AS s3ORDERDETAIL_1 ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL_1.sITEM RIGHT OUTER JOIN "
        sSQL += "s3ORDERDETAIL ON s3ORDERDETAIL_1.SYSID = s3ORDERDETAIL.sTFITEMID LEFT OUTER JOIN "
        sSQL += "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
        sSQL += "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
        sSQL += "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID "
        sSQL += "WHERE (s3ORDERDETAIL.sORDERID = " & Val(txtLinkOrder.Text).ToString & ") AND (ISNULL(s3ORDERDETAIL.sDETPROG,0) = " & cnstMISSING & ") "


        'GET ITEMS TBL FOR LINKED ORDER TO FOLLOW 
        rsData.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        ' The list is cleared before each fill, so clicking the button again after a link or
        ' unlink rebuilds it instead of adding rows.
        lvLinkOrdItems.Items.Clear()

        ' The keyset cursor lets RecordCount report the real number of rows.
        If rsData.RecordCount > 0 Then
            Do Until rsData.EOF
                ' The quantity becomes the first column. The subitems then take positions 1 to 7:
                ' stock code, linked code, description, range, carcass, this row's SYSID and the
                ' stored sTFITEMID. btnLink and btnUndoLink read positions 1, 2, 6 and 7, so the
                ' order of these Add calls matters.
                iAvail = FixNullInt(rsData("sQTY").Value)
                Dim lvwItemEx As New ListViewItem(iAvail)


                lvwItemEx.SubItems.Add(FixNull(rsData("sOURCODE").Value))                       'SUPPLER STK CODE
                lvwItemEx.SubItems.Add(FixNull(rsData("LINKEDCODE").Value))                     '4TF LINKED STK CODE
                lvwItemEx.SubItems.Add(FixNull(rsData("sSHORTDESC").Value))                     'STOCK DESC
                lvwItemEx.SubItems.Add(FixNull(rsData("rRANGENAME").Value))                     'RANGE 
                lvwItemEx.SubItems.Add(FixNull(rsData("cNAME").Value))                          'CARCASS
                lvwItemEx.SubItems.Add(FixNull(rsData("SYSID").Value))                          'Sys ID of Linked Items 
                lvwItemEx.SubItems.Add(FixNull(rsData("sTFITEMID").Value))                      'SYSID

                lvLinkOrdItems.Items.AddRange(New ListViewItem() {lvwItemEx})

                rsData.MoveNext()

            Loop

        End If

        rsData.Close()

        ' The panel is shown only after the list is filled.
        pLinkOrdItems.Visible = True

    End Sub

    Private Sub btnCancelLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelLink.Click

        pLinkOrdItems.Visible = False

    End Sub

    Private Sub btnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink.Click

        ' Both lists must have a selected row, or the warning is shown.
        If lviewItems.SelectedItems.Count > 0 And lvLinkOrdItems.SelectedItems.Count > 0 Then

            ' Items can be linked only when they have the same stock code: subitem 2 of this
            ' order's row must equal subitem 1 of the linked order's row.
            If lviewItems.SelectedItems(0).SubItems(2).Text = lvLinkOrdItems.SelectedItems(0).SubItems(1).Text Then


                ' The link is stored in both directions, each row's sTFITEMID set to the other
                ' row's SYSID. For example, row 501 here and row 733 on the linked order end with
                ' 501 pointing to 733 and 733 pointing to 501.
                UpdateData("s3ORDERDETAIL", "sTFITEMID", lviewItems.SelectedItems(0).SubItems(18).Text, "SYSID=" & lvLinkOrdItems.SelectedItems(0).SubItems(6).Text)
                UpdateData("s3ORDERDETAIL", "sTFITEMID", lvLinkOrdItems.SelectedItems(0).SubItems(6).Text, "SYSID=" & lviewItems.SelectedItems(0).SubItems(18).Text)

                UpdateUserModified()

                GetUserUpdateInfo()

                If bRecChanges = True Then
                    RecChange("Changed To Follow Links.")
                End If

                ' Clicking the show button again reloads the list, so the new LINKEDCODE appears.
                btnShowToFollow.PerformClick()

            Else

                cMsgBoxOK("Ok", "You cannot Link 2 Different products.", "Link Problem", False, False)

            End If

        Else

            cMsgBoxOK("Ok", "You must Select an Item from both Lists before you can link them.", "Link Problem", False, False)

        End If

    End Sub

    Private Sub btnUndoLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUndoLink.Click

        ' With no row selected in the linked-order list, nothing happens.
        If lvLinkOrdItems.SelectedItems.Count > 0 Then

            ' Subitem 2 is the linked code, so a blank one means the row has nothing to unlink.
            If lvLinkOrdItems.SelectedItems(0).SubItems(2).Text <> "" Then

                If cMsgBox("Yes", "No", "Undo this Link?", "Please Confirm", False, False) = 1 Then

                    ' Both ends are reset to 0: the selected row by its SYSID in subitem 6, and
                    ' its partner by the stored sTFITEMID in subitem 7. This undoes both writes
                    ' made by btnLink.
                    UpdateData("s3ORDERDETAIL", "sTFITEMID", "0", "SYSID=" & lvLinkOrdItems.SelectedItems(0).SubItems(6).Text)
                    UpdateData("s3ORDERDETAIL", "sTFITEMID", "0", "SYSID=" & lvLinkOrdItems.SelectedItems(0).SubItems(7).Text)

                    UpdateUserModified()

                    GetUserUpdateInfo()

                    If bRecChanges = True Then
                        RecChange("Un-Did To Follow Links.")
                    End If

                    ' The list is reloaded so the cleared link disappears from the panel.
                    btnShowToFollow.PerformClick()

                End If

            Else
                cMsgBoxOK("Ok", "You must Select a Linked Item before you can Un-Link.", "Un-Link Problem", False, False)

            End If

        End If

    End Sub


End Class
