' Lets the user pick an invoice customer and a delivery customer from search results, fills the
' form's address boxes from the database, and loads an existing order for viewing. Search results
' sit in ListViews, and a row can be used only when its text colour is green; picking one runs an
' ADO query over the shared connection on myDad and copies the result into the form. The flag
' myNewMode ties the pieces together: while it is True each pick is also written straight to the
' s3ORDERS row numbered iOrdNo, and GetOrder sets it False before loading a saved order. Smaller
' handlers restrict phone input, fill the decor-end combos and toggle the order-editing buttons
' through LockOrder.
Imports ADODB
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Math
Imports System.Security.Cryptography

Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the chosen customer row into the form. A green row is accepted; any other colour
    ''' raises an on-stop alert instead. Reading SelectedItems(0) throws when nothing is selected,
    ''' and that lands in the Catch with the generic error message, as does any failure of the query
    ''' or of a field conversion.
    ''' </summary>
    Private Sub btnUseCustDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUseCustDetails.Click
        'get selected customer details
        Dim MyRec As Recordset = Nothing
        Dim strQry As String
        Dim retString As String()
        Try
            If lviewCustDetails.SelectedItems(0).ForeColor = Color.Green Then
                MyRec = New ADODB.Recordset
                ' Column 5 of the selected row holds the customer address SYSID, so the WHERE
                ' clause picks one address and, through the left joins, its customer, manager and
                ' outlet. CLng throws on non-numeric text before any SQL is sent. ISNULL turns a
                ' missing VATABLE into 'False', so a customer with no VAT flag is handled as VAT
                ' exempt.
                strQry = "SELECT s3CUSTOMER.SYSID AS CUSTSYSID, s3SALESOUTLETS.NAME AS OUTLET, s3CUSTOMER.SYSID, s3CUSTOMER.CUSTOMERNO, " & _
                    "s3CUSTOMER.ACCOUNTNO, s3CUSTOMER.NAME AS CUSTNAME, " & _
                    "s3CUSTOMER.STATUS, s3CUSTOMER.RETAILOUTLET, s3CUSTOMERADDRESSES.SYSID AS CUSTADDID, " & _
                    "s3CUSTOMERADDRESSES.CUSTOMERID, s3CUSTOMERADDRESSES.ADDRESS1, s3CUSTOMERADDRESSES.ADDRESS2, " & _
                    "s3CUSTOMERADDRESSES.ADDRESS3, s3CUSTOMERADDRESSES.ADDRESS4, s3CUSTOMERADDRESSES.ADDRESS5, " & _
                    "s3CUSTOMERADDRESSES.POSTCODE, s3CUSTOMERADDRESSES.TELNO, " & _
                    "s3CUSTOMERADDRESSES.FAX, s3CUSTOMERADDRESSES.MOBILE, s3CUSTOMERADDRESSES.EMAIL, " & _
                    "s3CUSTOMERADDRESSES.WEBSITE, s3CUSTOMERADDRESSES.INVOICE, s3CUSTOMERADDRESSES.DELIVERY, " & _
                    "s3CUSTOMERADDRESSES.HEADOFFICE, s3CUSTOMERADDRESSES.CONTACTFORENAME, " & _
                    "s3CUSTOMERADDRESSES.CONTACTSURNAME, s3CUSTOMERADDRESSES.CONTACTTITLE, " & _
                    "s3SALESOUTLETS.DISCOUNT, s3SALESOUTLETS.SYSID AS OUTLETID, " & _
                    "s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS MANAGER, " & _
                    "ISNULL(s3CUSTOMER.VATABLE,'False') AS VATABLE, s3CUSTOMER.TYPE " & _
                    "FROM s3CUSTOMER LEFT OUTER JOIN s3STAFF " & _
                    "ON s3CUSTOMER.MANAGERCODE = s3STAFF.SYSID LEFT OUTER JOIN s3SALESOUTLETS " & _
                    "ON s3CUSTOMER.RETAILOUTLET = s3SALESOUTLETS.SYSID LEFT OUTER JOIN s3CUSTOMERADDRESSES " & _
                    "ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID " & _
                    "WHERE s3CUSTOMERADDRESSES.SYSID=" & CLng(lviewCustDetails.SelectedItems(0).SubItems(5).Text)
                MyRec.Open(strQry, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                ' In new mode the invoice lines are re-rated to match the customer's VAT status,
                ' and bItemsAmended records that they changed; for an existing order only bCalcVAT
                ' is set.
                If MyRec.Fields("VATABLE").Value = True Then
                    bCalcVAT = True
                    If myNewMode Then
                        SetInvoiceValuesToNormal()
                        bItemsAmended = True
                    End If
                Else
                    bCalcVAT = False
                    If myNewMode Then
                        SetInvoiceValuesToExempt(3)
                        bItemsAmended = True
                    End If
                End If
                ' CUSTSYSID, CUSTOMERNO, CUSTNAME and CUSTADDID are assigned without FixNull. The
                ' outlet, manager and address columns, which the outer joins can leave NULL, go
                ' through the FixNull helpers.
                txtCustRefNo.Text = MyRec.Fields("CUSTSYSID").Value
                txtCustNo.Text = MyRec.Fields("CUSTOMERNO").Value
                lblCustType.Text = GetCustomerType(MyRec.Fields("CUSTSYSID").Value.ToString)
                iCustTypeID = FixNullInt(MyRec.Fields("TYPE").Value)
                lblCUSTID.Text = MyRec.Fields("CUSTSYSID").Value
                lblCUSTADDID.Text = MyRec.Fields("CUSTADDID").Value
                lblOutletDisc.Text = FixNullDbl(MyRec.Fields("DISCOUNT").Value)
                lblOUTLETID.Text = FixNullInt(MyRec.Fields("OUTLETID").Value)
                txtCustName.Text = MyRec.Fields("CUSTNAME").Value
                txtOutlet.Text = FixNull(MyRec.Fields("OUTLET").Value)
                txtSalesPerson.Text = FixNull(MyRec.Fields("MANAGER").Value)
                ' Looks the salesperson's SYSID up again by the forename-space-surname text just
                ' shown, limited to staff with CANSELL=1, rather than taking it from the query;
                ' CheckString is applied to the name before it is placed in the filter.
                iSalesPersonID = GetID("SYSID", "s3STAFF", "FORENAME + ' ' + SURNAME='" & CheckString(txtSalesPerson.Text) & "' AND CANSELL=1")
                cboxContactTitle.Text = FixNull(MyRec.Fields("CONTACTTITLE").Value)
                txtContactForename.Text = FixNull(MyRec.Fields("CONTACTFORENAME").Value)
                txtContactSurname.Text = FixNull(MyRec.Fields("CONTACTSURNAME").Value)
                txtProperty.Text = FixNull(MyRec.Fields("ADDRESS1").Value)
                txtStreet.Text = FixNull(MyRec.Fields("ADDRESS2").Value)
                txtLocality.Text = FixNull(MyRec.Fields("ADDRESS3").Value)
                txtTown.Text = FixNull(MyRec.Fields("ADDRESS4").Value)
                txtCounty.Text = FixNull(MyRec.Fields("ADDRESS5").Value)
                txtPostCode.Text = FixNull(MyRec.Fields("POSTCODE").Value)
                txtCustTelNo.Text = FixNull(MyRec.Fields("TELNO").Value)
                txtCustMobileNo.Text = FixNull(MyRec.Fields("MOBILE").Value)
                txtCustFaxNo.Text = FixNull(MyRec.Fields("FAX").Value)
                txtCustEmail.Text = FixNull(MyRec.Fields("EMAIL").Value)
                If myNewMode Then
                    ' Three separate single-column updates write the customer, address and outlet
                    ' IDs onto order row iOrdNo. The modified-by details are then stamped and read
                    ' back, so the form shows them.
                    UpdateData("s3ORDERS", "CUSTID", lblCUSTID.Text, "SYSID=" & iOrdNo)
                    UpdateData("s3ORDERS", "CUSTADDID", lblCUSTADDID.Text, "SYSID=" & iOrdNo)
                    UpdateData("s3ORDERS", "SALESOUTLET", lblOUTLETID.Text, "SYSID=" & iOrdNo)
                    UpdateUserModified()
                    GetUserUpdateInfo()
                End If
                ' Hides the results panel and disables the button so the same pick is not applied
                ' twice, then returns focus to the reference box.
                btnUseCustDetails.Enabled = False
                pCustDetails.Visible = False
                txtCustRefNo.Focus()
            Else
                ' ReDim retString(5) gives six slots that are joined with no separator: the user
                ' label, the row's column 3 text, then for order 1234 the ending "to Sales Order
                ' (SO1234) but the Customer is On Stop/On Hold." The alert goes to the users found
                ' for "ONSTOP" before the message box appears.
                ReDim retString(5)
                retString(0) = myDad.lbluser.Text
                retString(1) = " tried to add "
                retString(2) = lviewCustDetails.SelectedItems(0).SubItems(3).Text
                retString(3) = " to Sales Order (SO"
                retString(4) = iOrdNo
                retString(5) = ") but the Customer is On Stop/On Hold."
                GetUserForAlert("ONSTOP", myDad, String.Concat(retString))
                cMsgBoxOK("Ok", "This Customer is either On Stop or On Hold and cannot be Used.", "Customer Status Error", False, False)
            End If

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error with Customer Record.", "Error", False, False)
        Finally
            ' Closes the recordset only if it was created and is still open, so a failure before
            ' or during Open does not raise a second error here.
            If MyRec IsNot Nothing AndAlso MyRec.State <> ObjectStateEnum.adStateClosed Then MyRec.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Enter in the reference box starts the customer search; other keys pass through unchanged.
    ''' </summary>
    Private Sub txtCustRefNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustRefNo.KeyDown
        'do a search for the customer
        If e.KeyCode = Keys.Enter Then DoCustSearch()
    End Sub

    ''' <summary>
    ''' The count check stops a double-click on empty space from running the Use handler, which
    ''' would otherwise fall through to its error message.
    ''' </summary>
    Private Sub lviewCustDetails_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewCustDetails.DoubleClick
        If lviewCustDetails.SelectedItems.Count > 0 Then btnUseCustDetails.PerformClick()
    End Sub

    Private Sub txtPostCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPostCode.KeyDown
        ' Enter in the postcode box acts as a click on btnFind.
        If e.KeyCode = Keys.Enter Then btnFind.PerformClick()
    End Sub

    Private Sub btnCancelDelDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelDelDetails.Click
        'cancel delivery details search
        pDelDetails.Visible = False
        ' The Use button stays disabled until a new row selection re-enables it through
        ' lviewDelDetails_SelectedIndexChanged.
        btnUseDelDetails.Enabled = False
    End Sub

    Private Sub btnCustRefSearchDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustRefSearchDel.Click
        'do a search for delivery customer
        DoDelSearch()
    End Sub

    ''' <summary>
    ''' A blank or whitespace-only reference does nothing. The search button is disabled while
    ''' CustSearch fills lviewDelDetails and lblDelCusts with the "DELIVERY" argument, and is
    ''' re-enabled afterwards.
    ''' </summary>
    Private Sub DoDelSearch()
        'do a search for delivery customer
        If Trim(txtCustRefDel.Text) <> "" Then
            btnCustRefSearchDel.Enabled = False
            pDelDetails.Visible = True
            CustSearch(txtCustRefDel, lviewDelDetails, "DELIVERY", lblDelCusts)
            btnCustRefSearchDel.Enabled = True
        End If
    End Sub

    Private Sub txtCustRefDel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustRefDel.KeyDown
        'do a search for the delivery customer
        If e.KeyCode = Keys.Enter Then DoDelSearch()
    End Sub

    Private Sub lviewDelDetails_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewDelDetails.DoubleClick
        If lviewDelDetails.SelectedItems.Count > 0 Then btnUseDelDetails.PerformClick()
    End Sub

    ''' <summary>
    ''' Works like the customer pick but for delivery: column 0 of the selected row is the customer
    ''' SYSID and column 5 the address SYSID, and the query must match both. Both tables have a
    ''' SYSID column, so the aliases CUSTSYSID and DELID keep the two apart alongside the *
    ''' expansion.
    ''' </summary>
    Private Sub btnUseDelDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUseDelDetails.Click
        'get the details for the new delivery customer
        Dim MyRec As Recordset = Nothing
        Dim strQry As String
        Try
            If lviewDelDetails.SelectedItems(0).ForeColor = Color.Green Then
                MyRec = New ADODB.Recordset
                strQry = "SELECT s3CUSTOMER.SYSID AS CUSTSYSID, s3CUSTOMERADDRESSES.SYSID AS DELID, * "
                strQry = strQry & "FROM s3CUSTOMER LEFT OUTER JOIN "
                strQry = strQry & "s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID "
                strQry = strQry & "WHERE s3CUSTOMER.SYSID=" & CLng(lviewDelDetails.SelectedItems(0).SubItems(0).Text)
                strQry = strQry & " AND s3CUSTOMERADDRESSES.SYSID =" & CLng(lviewDelDetails.SelectedItems(0).SubItems(5).Text)
                MyRec.Open(strQry, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                txtCustRefDel.Text = MyRec.Fields("CUSTSYSID").Value
                lblDELID.Text = MyRec.Fields("CUSTSYSID").Value
                lblDELADDID.Text = MyRec.Fields("DELID").Value
                ' NAME comes from the * expansion and, unlike the address fields, is assigned
                ' without FixNull.
                txtCompanyName.Text = MyRec.Fields("NAME").Value
                cboxContactTitleDel.Text = FixNull(MyRec.Fields("CONTACTTITLE").Value)
                txtContactForenameDel.Text = FixNull(MyRec.Fields("CONTACTFORENAME").Value)
                txtContactSurnameDel.Text = FixNull(MyRec.Fields("CONTACTSURNAME").Value)
                txtPlot.Text = FixNull(MyRec.Fields("ADDRESS1").Value)
                txtSite.Text = FixNull(MyRec.Fields("ADDRESS2").Value)
                txtLocalityDel.Text = FixNull(MyRec.Fields("ADDRESS3").Value)
                txtTownDel.Text = FixNull(MyRec.Fields("ADDRESS4").Value)
                txtCountyDel.Text = FixNull(MyRec.Fields("ADDRESS5").Value)
                txtPostCodeDel.Text = FixNull(MyRec.Fields("POSTCODE").Value)
                txtTelDel.Text = FixNull(MyRec.Fields("TELNO").Value)
                txtMobileDel.Text = FixNull(MyRec.Fields("MOBILE").Value)
                txtFaxDel.Text = FixNull(MyRec.Fields("FAX").Value)
                txtEmailDel.Text = FixNull(MyRec.Fields("EMAIL").Value)
                ' In new mode only the delivery customer and address IDs are written to the order
                ' row. The modified-by stamp is updated but not read back, unlike in the
                ' invoice-customer pick.
                If myNewMode Then
                    UpdateData("s3ORDERS", "DELID", lblDELID.Text, "SYSID=" & iOrdNo)
                    UpdateData("s3ORDERS", "DELADDID", lblDELADDID.Text, "SYSID=" & iOrdNo)
                    UpdateUserModified()
                End If
                btnUseDelDetails.Enabled = False
                pDelDetails.Visible = False
            Else
                cMsgBoxOK("Ok", "This Customer is either On Stop or On Hold and cannot be Used for Delivery.", _
                "Customer Status Error", False, False)
            End If


        Catch ex As Exception
            cMsgBoxOK("Ok", "Error with Delivery Record.", "Error", False, False)
        Finally
            If MyRec IsNot Nothing AndAlso MyRec.State <> ObjectStateEnum.adStateClosed Then MyRec.Close()
        End Try
    End Sub

    Private Sub lviewDelDetails_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewDelDetails.SelectedIndexChanged
        ' Keeps the Use button in step with the selection, so it can be clicked only while a row
        ' is chosen.
        If lviewDelDetails.SelectedItems.Count > 0 Then btnUseDelDetails.Enabled = True Else btnUseDelDetails.Enabled = False
    End Sub

    Private Sub txtPostCodeDel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPostCodeDel.KeyDown
        ' Enter in the delivery postcode box acts as a click on btnFindDel.
        If e.KeyCode = Keys.Enter Then btnFindDel.PerformClick()
    End Sub

    Private Sub cboxItemHanding_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxItemHanding.KeyUp
        ' AutoComplete receives the key event on KeyUp, by which time the combo text already
        ' includes the key.
        AutoComplete(cboxItemHanding, e)
    End Sub

    ''' <summary>
    ''' Shows the default carcass colour for the range whose index is typed in txtDefRange. That
    ''' text indexes arrRANGES, and the entry's SYSID filters s3RANGEDEFCARC. TOP 1 keeps a single
    ''' colour if the range has several rows, and no matching row clears the box. Non-numeric text
    ''' or an index outside arrRANGES throws, and with no handler here the exception reaches the
    ''' caller.
    ''' </summary>
    Private Sub GetDefaultCarcase()
        Dim MyRec As Recordset
        Dim strqry As String
        MyRec = New ADODB.Recordset
        strqry = "SELECT TOP 1 s3RANGES.rRANGENAME AS RANGE,s3COLOURS.cDESCRIPTION AS COLOUR,s3RANGES.SYSID AS RANGESYSID "
        strqry = strqry & "FROM s3RANGEDEFCARC LEFT OUTER JOIN "
        strqry = strqry & "s3COLOURS ON s3RANGEDEFCARC.COLOURID = s3COLOURS.SYSID LEFT OUTER JOIN "
        strqry = strqry & "s3RANGES ON s3RANGEDEFCARC.RANGEID = s3RANGES.SYSID "
        strqry = strqry & "WHERE s3RANGES.SYSID = " & arrRANGES(CInt(txtDefRange.Text)).SYSID.ToString
        MyRec.Open(strqry, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If MyRec.RecordCount > 0 Then
            txtDefCarcass.Text = MyRec.Fields("COLOUR").Value
        Else
            txtDefCarcass.Text = ""
        End If
        MyRec.Close()
    End Sub

    Private Sub cboxItemHanding_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxItemHanding.DropDown
        ' The handing list is rebuilt by PopHanding each time it drops down.
        PopHanding(cboxItemHanding)
    End Sub

    Private Sub cboxItemHanding_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxItemHanding.SelectedIndexChanged
        ' Relies on the combo items lining up index for index with arrHANDING, so item N of the
        ' list describes element N of the array.
        txtHandingDesc.Text = arrHANDING(cboxItemHanding.SelectedIndex).DESC
    End Sub

    Private Sub cboxItemHanding_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxItemHanding.TextChanged
        ' Clearing the text also clears the description set by the SelectedIndexChanged handler.
        If cboxItemHanding.Text = "" Then txtHandingDesc.Text = ""
    End Sub

    ''' <summary>
    ''' Gives rows of s3ORDERTYPELEVEL7 new SYSIDs from GetNewSeed, matching each row by its lDESC
    ''' text. For each x the table is reopened and moved to AbsolutePosition x (ADO positions start
    ''' at 1), and the lDESC value there is read. An OleDb UPDATE with a positional ? parameter then
    ''' sets SYSID on every row that shares that text. With the bounds 1 To 1, only the first row is
    ''' processed.
    ''' </summary>
    Private Sub UpDateTableSYSIDs()
        Dim strSQL As String = ""
        Dim strQuery As String = ""
        Dim myValue As String = ""
        Dim myCmd As New OleDbCommand
        Dim forSYSID As Long
        Dim MyRec As New ADODB.Recordset
        Dim myField As String
        Dim myTable As String
        myTable = "s3ORDERTYPELEVEL7"
        myField = "lDESC"
        For x As Int16 = 1 To 1
            strQuery = "SELECT * FROM " & myTable
            MyRec.Open(strQuery, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            MyRec.AbsolutePosition = x
            myValue = MyRec.Fields(myField).Value
            MyRec.Close()
            ' The seed is converted through its string form to Long before it is placed in the
            ' UPDATE text.
            forSYSID = CLng(GetNewSeed(myDad).ToString)
            strSQL = "UPDATE " & myTable & " SET SYSID = " & forSYSID.ToString & " WHERE " & myField & "=?"
            myCmd.CommandText = strSQL
            myCmd.Parameters.Clear()
            myCmd.Parameters.AddWithValue("@value", myValue)
            myCmd.Connection = myDad.myOleConnection
            myCmd.ExecuteScalar()
        Next
    End Sub


    Private Sub btnAddNewCust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddNewCust.Click
    End Sub

    Private Sub txtCustTelNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustTelNo.KeyPress
        ' Lets digits, backspace (code 8) and space (code 32) through and marks every other key
        ' handled, so it never reaches the box. The Asc result is turned into a string and
        ' compared with the numbers, and VB converts between them for the comparison.
        If Not Char.IsNumber(e.KeyChar) Then
            If Not Asc(e.KeyChar).ToString = 8 And Not Asc(e.KeyChar).ToString = 32 Then e.Handled = True
        End If
    End Sub

    Private Sub txtCustMobileNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustMobileNo.KeyPress
        ' Same digit, backspace and space filter as the telephone box.
        If Not Char.IsNumber(e.KeyChar) Then
            If Not Asc(e.KeyChar).ToString = 8 And Not Asc(e.KeyChar).ToString = 32 Then e.Handled = True
        End If
    End Sub

    Private Sub txtCustFaxNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustFaxNo.KeyPress
        ' Same digit, backspace and space filter as the telephone box.
        If Not Char.IsNumber(e.KeyChar) Then
            If Not Asc(e.KeyChar).ToString = 8 And Not Asc(e.KeyChar).ToString = 32 Then e.Handled = True
        End If
    End Sub

    Private Sub cboxItemDecEnd_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxItemDecEnd.DropDown
    End Sub

    ''' <summary>
    ''' Fills the combo with dCODE from enabled rows of s3ORDERDECOREND. myFilter is appended raw
    ''' after the enabled test, so it must be empty or begin with a connector such as "AND ...". The
    ''' combo is cleared even when no rows come back.
    ''' </summary>
    Private Sub PopDecEnd(ByVal myComboBox As ComboBox, ByVal myFilter As String)
        Dim x As Int16
        Dim MyRec As Recordset
        Dim strQry As String
        Try
            MyRec = New ADODB.Recordset
            strQry = "SELECT * FROM s3ORDERDECOREND WHERE bENABLED='True' " & myFilter
            MyRec.Open(strQry, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            myComboBox.Items.Clear()
            If MyRec.RecordCount > 0 Then
                MyRec.MoveFirst()
                ' The loop count comes from RecordCount, and MoveNext advances one row per item
                ' added.
                For x = 0 To MyRec.RecordCount - 1
                    myComboBox.Items.Add(MyRec.Fields("dCODE").Value)
                    MyRec.MoveNext()
                Next
            End If
            MyRec.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Decor End Codes.", "Error", False, False)
        End Try
    End Sub

    Private Sub cboxItemDecHand_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxItemDecHand.DropDown
        PopDecEndHand(cboxItemDecHand)
    End Sub

    ''' <summary>
    ''' Rebuilds both the combo and arrITEMDECENDHAND from s3ORDERDECORENDHAND, so combo index N
    ''' matches array element N. ReDim with RecordCount leaves one extra default element after the
    ''' last row; for example, 4 rows give indices 0 to 4 with index 4 unused. On an empty table
    ''' neither the combo nor the array is touched.
    ''' </summary>
    Private Sub PopDecEndHand(ByVal myComboBox As ComboBox)
        Dim x As Int16
        Dim MyRec As Recordset
        Dim strQry As String
        Try
            MyRec = New ADODB.Recordset
            strQry = "SELECT * FROM s3ORDERDECORENDHAND"
            MyRec.Open(strQry, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If MyRec.RecordCount > 0 Then
                MyRec.MoveFirst()
                myComboBox.Items.Clear()
                ReDim arrITEMDECENDHAND(MyRec.RecordCount)
                For x = 0 To MyRec.RecordCount - 1
                    arrITEMDECENDHAND(x).SYSID = CLng(MyRec.Fields("SYSID").Value)
                    arrITEMDECENDHAND(x).CODE = CStr(MyRec.Fields("dCODE").Value)
                    myComboBox.Items.Add(MyRec.Fields("dCODE").Value)
                    MyRec.MoveNext()
                Next
            End If
            MyRec.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Decor End Handing Codes.", "Error", False, False)
        End Try
    End Sub

    Private Sub cboxItemDecHand_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxItemDecHand.KeyPress

    End Sub

    Private Sub cboxItemDecEnd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxItemDecEnd.KeyPress

    End Sub

    Private Sub tpOrderDetails_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpOrderDetails.Enter
        ' Sends a Tab keystroke when the tab page is entered, moving focus on from the page to the
        ' next focusable control.
        System.Windows.Forms.SendKeys.Send("{TAB}")
    End Sub

    Private Sub btnClearItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearItem.Click
        ClearItemInfo()
    End Sub

    ''' <summary>
    ''' Switches the form to view mode for a saved order. myNewMode goes False first, so the pick
    ''' handlers stop writing to s3ORDERS, and the update buttons replace Save. The boxes and item
    ''' area are cleared before the customer, delivery and order header are loaded; the items are
    ''' then loaded ahead of their errors, prices, pricing and totals.
    ''' </summary>
    Private Sub GetOrder(ByVal myOrderNo As String)
        myNewMode = False
        btnSaveOrder.Visible = False
        btnUpdateCust.Visible = True
        btnUpdateDel.Visible = True
        btnUpdateInfo.Visible = True
        ClearBoxs()
        ClearItemInfo()
        GetCustInfo()
        GetDelInfo()
        GetOrderInfo()


        'get the orders items and their errors and prices
        GetOrderItems()
        GetItemErrors()
        GetItemPrices()
        GetOrderPricing()
        GetInvoiceTotals()
        ' bWebOrder adds a tag to the heading; for example, order 1234 shows as "SO1234 (WEB
        ' ORDER)", and otherwise as "SO1234".
        If bWebOrder Then
            lblORDERNO.Text = "SO" & myOrderNo & " (WEB ORDER)"
        Else
            lblORDERNO.Text = "SO" & myOrderNo
        End If

        'copy order no to clipboard
        Try
            ' Clipboard.SetText throws when the text is empty or the clipboard cannot be opened,
            ' so such failures are ignored and the order still finishes loading.
            Clipboard.SetText(myOrderNo)
        Catch ex As Exception

        End Try

        ' Called last, so the button states reflect bOrderLocked after everything else has been
        ' filled in.
        LockOrder(bOrderLocked)

    End Sub

    ''' <summary>
    ''' Each listed control gets Enabled = Not myLock: True freezes the order's editing actions and
    ''' False restores them. Both branches list the same thirteen controls and must be kept in step
    ''' when a control is added.
    ''' </summary>
    Private Sub LockOrder(ByVal myLock As Boolean)
        If myLock Then
            btnUpdateCust.Enabled = False
            btnUpdateDel.Enabled = False
            btnUpdateInfo.Enabled = False
            btnRemoveAll.Enabled = False
            btnImport.Enabled = False
            btnRefreshPrices.Enabled = False
            btnLUOrderStatus.Enabled = False
            btnLUOrderProgress.Enabled = False
            btnGetDelDates.Enabled = False
            btnClearActDate.Enabled = False
            btnCopyFromCust.Enabled = False
            chkboxIStore.Enabled = False
            btnChangeHandles.Enabled = False
        Else
            btnUpdateCust.Enabled = True
            btnUpdateDel.Enabled = True
            btnUpdateInfo.Enabled = True
            btnRemoveAll.Enabled = True
            btnImport.Enabled = True
            btnRefreshPrices.Enabled = True
            btnLUOrderStatus.Enabled = True
            btnLUOrderProgress.Enabled = True
            btnGetDelDates.Enabled = True
            btnClearActDate.Enabled = True
            btnCopyFromCust.Enabled = True
            chkboxIStore.Enabled = True
            btnChangeHandles.Enabled = True
        End If
    End Sub

End Class
