' Lets the user pick a customer for a sales order and copies that customer's details, address,
' outlet and salesperson into the form. It also rewrites VAT on the order's price lines to suit
' the customer. btnUseCustDetails_Click does the main work, and the grid double-click and Enter
' handlers reach it through PerformClick. In turn it calls SetInvoiceValuesToNormal or
' SetInvoiceValuesToExempt, GetCustomerType, UpdateUserModified and GetUserUpdateInfo. These share
' form fields such as iOrdNo, myNewMode, bCalcVAT, bCalcPrices, bUseOutletDisc and iOutletID. The
' row style handlers colour the customer and delivery grids by status.
Imports ADODB

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Applies the focused customer only when its STATUSID equals cnstCustStatusOK. Any other
    ''' status raises a user alert and a message and leaves the order untouched. Any exception
    ''' inside the Try shows one generic error. In every case the customer panel is closed at the
    ''' end.
    ''' </summary>
    Private Sub btnUseCustDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseCustDetails.Click
        Try
            If GridViewCusts.GetRowCellValue(GridViewCusts.FocusedRowHandle, "STATUSID") = cnstCustStatusOK Then
                Dim myCustomerSet As New ADODB.Recordset
                Dim myAddress, SQLString, myRangeList As String
                Dim myOutletId As Long = 0
                Dim bOutletDisc As Boolean = False

                ' The WHERE filters on the grid's SYSID, which is matched against the address
                ' table, so one customer/address pair is loaded. The outer joins keep the customer
                ' when it has no manager or outlet, so those columns may be null. ISNULL makes a
                ' missing VAT flag read as 'False', so such a customer is treated as VAT exempt.
                SQLString = "SELECT s3CUSTOMER.SYSID AS CUSTSYSID, s3SALESOUTLETS.NAME AS OUTLET, s3CUSTOMER.SYSID, s3CUSTOMER.CUSTOMERNO, " _
                     & "s3CUSTOMER.ACCOUNTNO, s3CUSTOMER.NAME AS CUSTNAME, s3CUSTOMER.STATUS, s3CUSTOMER.RETAILOUTLET, s3CUSTOMERADDRESSES.SYSID AS CUSTADDID, " _
                     & "s3CUSTOMERADDRESSES.CUSTOMERID, s3CUSTOMERADDRESSES.ADDRESS1, s3CUSTOMERADDRESSES.ADDRESS2, s3CUSTOMERADDRESSES.ADDRESS3, " _
                     & "s3CUSTOMERADDRESSES.ADDRESS4, s3CUSTOMERADDRESSES.ADDRESS5, s3CUSTOMERADDRESSES.POSTCODE, s3CUSTOMERADDRESSES.TELNO, " _
                     & "s3CUSTOMERADDRESSES.FAX, s3CUSTOMERADDRESSES.MOBILE, s3CUSTOMERADDRESSES.EMAIL, s3CUSTOMERADDRESSES.WEBSITE, s3CUSTOMERADDRESSES.INVOICE, " _
                     & "s3CUSTOMERADDRESSES.DELIVERY, s3CUSTOMERADDRESSES.HEADOFFICE, s3CUSTOMERADDRESSES.CONTACTFORENAME, s3CUSTOMERADDRESSES.CONTACTSURNAME, " _
                     & "s3CUSTOMERADDRESSES.CONTACTTITLE, s3SALESOUTLETS.DISCOUNT, s3SALESOUTLETS.SYSID AS OUTLETID, " _
                     & "s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS MANAGER, ISNULL(s3CUSTOMER.VATABLE,'False') AS VATABLE, s3CUSTOMER.TYPE " _
                     & "FROM s3CUSTOMER LEFT OUTER JOIN " _
                     & "s3STAFF ON s3CUSTOMER.MANAGERCODE = s3STAFF.SYSID LEFT OUTER JOIN " _
                     & "s3SALESOUTLETS ON s3CUSTOMER.RETAILOUTLET = s3SALESOUTLETS.SYSID LEFT OUTER JOIN " _
                     & "s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID " _
                     & "WHERE s3CUSTOMERADDRESSES.SYSID=" & GridViewCusts.GetRowCellValue(GridViewCusts.FocusedRowHandle, "SYSID").ToString

                myCustomerSet.Open(SQLString, MyDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                ' The VAT flag sets bCalcVAT. The order's price lines are rewritten only in new
                ' mode, and bItemsAmended then records that the items changed.
                If myCustomerSet.Fields("VATABLE").Value = True Then
                    bCalcVAT = True
                    If myNewMode = True Then
                        SetInvoiceValuesToNormal()
                        bItemsAmended = True
                    End If
                Else
                    bCalcVAT = False
                    If myNewMode = True Then
                        SetInvoiceValuesToExempt()
                        bItemsAmended = True
                    End If
                End If

                txtCustRefNo.Text = myCustomerSet.Fields("CUSTSYSID").Value
                txtCustNo.Text = myCustomerSet.Fields("CUSTOMERNO").Value
                ' Besides returning the type code, GetCustomerType sets bCalcPrices,
                ' bUseOutletDisc and iOutletID as side effects.
                lblCustType.Text = GetCustomerType(myCustomerSet.Fields("CUSTSYSID").Value.ToString)
                iCustTypeID = myCustomerSet.Fields("TYPE").Value

                lblCUSTID.Text = myCustomerSet.Fields("CUSTSYSID").Value
                lblCUSTADDID.Text = myCustomerSet.Fields("CUSTADDID").Value
                ' The outlet discount and outlet ID come through the left join on s3SALESOUTLETS,
                ' so the null-handling helpers cover customers with no outlet.
                lblOutletDisc.Text = FixNullDbl(myCustomerSet.Fields("DISCOUNT").Value)
                lblOUTLETID.Text = FixNullInt(myCustomerSet.Fields("OUTLETID").Value)
                txtCustName.Text = myCustomerSet.Fields("CUSTNAME").Value
                txtOutlet.Text = FixNull(myCustomerSet.Fields("OUTLET").Value)
                txtSalesPerson.Text = FixNull(myCustomerSet.Fields("MANAGER").Value)

                ' The default range combo is refilled each time a customer is applied.
                myRangeList = showRanges(True, False, False)
                PopComboBox(txtDefRange, myRangeList, "RRANGENAME", False)

                myAddress = ""
                ' Builds a fixed-layout block. The first line is title, forename and surname; then
                ' come five address lines, postcode, phone, mobile, fax and email, each ending in
                ' vbCrLf except the last. Empty fields still leave a blank line. For example, a
                ' contact with no title gives a first line that starts with a space.
                myAddress = FixNull(myCustomerSet.Fields("CONTACTTITLE").Value) & " " _
                    & FixNull(myCustomerSet.Fields("CONTACTFORENAME").Value) & " " _
                    & FixNull(myCustomerSet.Fields("CONTACTSURNAME").Value) & vbCrLf
                myAddress = myAddress & FixNull(myCustomerSet.Fields("ADDRESS1").Value) & vbCrLf
                myAddress = myAddress & FixNull(myCustomerSet.Fields("ADDRESS2").Value) & vbCrLf
                myAddress = myAddress & FixNull(myCustomerSet.Fields("ADDRESS3").Value) & vbCrLf
                myAddress = myAddress & FixNull(myCustomerSet.Fields("ADDRESS4").Value) & vbCrLf
                myAddress = myAddress & FixNull(myCustomerSet.Fields("ADDRESS5").Value) & vbCrLf
                myAddress = myAddress & FixNull(myCustomerSet.Fields("POSTCODE").Value) & vbCrLf
                myAddress = myAddress & FixNull(myCustomerSet.Fields("TELNO").Value) & vbCrLf
                myAddress = myAddress & FixNull(myCustomerSet.Fields("MOBILE").Value) & vbCrLf
                myAddress = myAddress & FixNull(myCustomerSet.Fields("FAX").Value) & vbCrLf
                myAddress = myAddress & FixNull(myCustomerSet.Fields("EMAIL").Value)

                txtCustDetails.Text = myAddress
                myCustomerSet.Close()

                ' In new mode the order row SYSID=iOrdNo gets the customer, address and outlet IDs
                ' at once, then the modified stamp is written and the audit fields are reloaded.
                ' Otherwise only bCustChg records that the customer changed.
                If myNewMode = True Then
                    UpdateData("s3ORDERS", "CUSTID", lblCUSTID.Text, "SYSID=" & iOrdNo)
                    UpdateData("s3ORDERS", "CUSTADDID", lblCUSTADDID.Text, "SYSID=" & iOrdNo)
                    UpdateData("s3ORDERS", "SALESOUTLET", lblOUTLETID.Text, "SYSID=" & iOrdNo)
                    UpdateUserModified()
                    GetUserUpdateInfo()
                Else
                    bCustChg = True
                End If

                txtCustRefNo.Focus()

                ' Reloads the customer's order history, using the month count typed in
                ' txtCustOrdMonths.
                GetCustOrders(txtCustOrdMonths.Text, False)
            Else
                ' The alert text combines the current user, the customer's Name cell and the order
                ' number as SO plus iOrdNo.
                GetUserForAlert("ONSTOP", myDad, myDad.lbluser.Text + " tried to add " + GridViewCusts.GetRowCellValue(GridViewCusts.FocusedRowHandle, "Name") + " to Sales Order (SO" + iOrdNo + ") but the Customer is On Stop/On Hold.")
                cMsgBoxOK("Ok", "This Customer is either On Stop or On Hold and cannot be Used.", "Customer Status Error", False, False)
            End If

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error with Customer Record.", "Error", False, False)
        End Try

        ' Runs after the success, on-stop and error paths alike, so the pick panel always hides
        ' and the bottom panel takes the space.
        pCustFill.Visible = False
        pCustBottom.Dock = DockStyle.Fill


    End Sub

    ''' <summary>
    ''' Sets every agORDERPRICE line of order iOrdNo to one VAT SYSID, taken from the s3EXTERNAL row
    ''' whose eCODE is 'EXE'. Any exception from the UPDATE is caught and the method returns without
    ''' a message.
    ''' </summary>
    Private Sub SetInvoiceValuesToExempt()
        Dim myCommand As OleDb.OleDbCommand
        Dim myVATType As String
        Dim errorCheck As Exception

        myVATType = "UPDATE agORDERPRICE SET VAT=" & GetID("SYSID", "s3EXTERNAL", "eCODE='EXE'").ToString & " WHERE OrderNo=" & iOrdNo

        myCommand = New OleDb.OleDbCommand

        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = myVATType

        Try
            myCommand.ExecuteScalar()
        Catch errorCheck
        End Try

    End Sub
    ''' <summary>
    ''' Walks each agINVOICEVALUES row and picks a VAT SYSID for it. A non-zero sysVATType is used
    ''' as is; zero falls back to the s3EXTERNAL row with eDEFRATE='True'. The choice is written to
    ''' the agORDERPRICE lines of iOrdNo that share that row's sysInvoiceValues. Example: a row with
    ''' sysVATType 3 writes 3, and a row with 0 writes the default-rate SYSID.
    ''' </summary>
    Private Sub SetInvoiceValuesToNormal()
        Dim myLinesSet As New ADODB.Recordset
        Dim myLinesSQL As String
        Dim myVATTYpe As Long

        myVATTYpe = 0
        myLinesSQL = "SELECT * FROM agINVOICEVALUES"

        myLinesSet.Open(myLinesSQL, MyDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If myLinesSet.RecordCount > 0 Then
            myLinesSet.MoveFirst()
            Do While Not myLinesSet.EOF
                If myLinesSet.Fields("sysVATType").Value <> 0 Then
                    myVATTYpe = myLinesSet.Fields("sysVATType").Value
                Else
                    myVATTYpe = GetID("SYSID", "s3EXTERNAL", "eDEFRATE='True'")
                End If
                UpdateData("agORDERPRICE", "VAT", myVATTYpe.ToString, "sysInvoiceValues=" & myLinesSet.Fields("sysInvoiceValues").Value.ToString & " AND OrderNo=" & iOrdNo)
                myLinesSet.MoveNext()
            Loop
        End If
        myLinesSet.Close()
    End Sub
    ''' <summary>
    ''' Shows who added and who last modified order iOrdNo. The adder's name comes from
    ''' s3ORDERINFO.sUSERADD, while the added date shown is s3ORDERS.ORDDATE. If no row comes back,
    ''' the four text boxes keep their previous values.
    ''' </summary>
    Private Sub GetUserUpdateInfo()
        Dim myAddSet As New ADODB.Recordset
        Dim mySQLString As String = ""

        mySQLString = "SELECT s3STAFF_1.FORENAME AS ADDFORENAME, s3STAFF_1.SURNAME AS ADDSURNAME, s3ORDERINFO.sUSERDATE AS ADDDATE, " _
                  & "s3ORDERS.ORDDATE, s3STAFF.FORENAME AS LMFORENAME, s3STAFF.SURNAME AS LMSURNAME, s3ORDERS.LASTUPDATE, s3ORDERS.LASTTIME " _
                  & "FROM s3ORDERS LEFT OUTER JOIN " _
                  & "s3STAFF ON s3ORDERS.LASTUSER = s3STAFF.USERid LEFT OUTER JOIN " _
                  & "s3STAFF AS s3STAFF_1 RIGHT OUTER JOIN " _
                  & "s3ORDERINFO ON s3STAFF_1.USERid = s3ORDERINFO.sUSERADD ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID " _
                  & "WHERE (s3ORDERS.SYSID = " & iOrdNo & ")"

        myAddSet.Open(mySQLString, MyDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If myAddSet.RecordCount > 0 Then
            txtAddedBy.Text = FixNull(myAddSet.Fields("ADDFORENAME").Value) & " " & FixNull(myAddSet.Fields("ADDSURNAME").Value)
            txtAddedByDate.Text = Format(myAddSet.Fields("ORDDATE").Value, "dd/MM/yyyy HH:mm")
            txtLastModBy.Text = FixNull(myAddSet.Fields("LMFORENAME").Value) & " " & FixNull(myAddSet.Fields("LMSURNAME").Value)
            ' The last-modified stamp is stored as separate date and time columns, so the two are
            ' formatted apart and joined with a space.
            txtLastModByDate.Text = Format(myAddSet.Fields("LASTUPDATE").Value, "dd/MM/yyyy") & " " & Format(myAddSet.Fields("LASTTIME").Value, "HH:mm")
        End If
        myAddSet.Close()
    End Sub

    ''' <summary>
    ''' Stamps order creation. ORDDATE and sUSERDATE get the current time as quoted month-first
    ''' text, and USERID and sUSERADD get MyDad.UserId converted with Str.
    ''' </summary>
    Private Sub UpdateUserAdded()
        Try
            UpdateData("s3ORDERS", "ORDDATE", "'" & Format(Now, "MM/dd/yyyy HH:mm:ss") & "'", "SYSID=" & iOrdNo)
            UpdateData("s3ORDERS", "USERID", Str(MyDad.UserId), "SYSID=" & iOrdNo)
            UpdateData("s3ORDERINFO", "sUSERADD", Str(MyDad.UserId), "sORDERID=" & iOrdNo)
            UpdateData("s3ORDERINFO", "sUSERDATE", "'" & Format(Now, "MM/dd/yyyy HH:mm:ss") & "'", "sORDERID=" & iOrdNo)
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Updating the User Added Details.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Stamps the last change on order iOrdNo, with date and time in separate columns in the form
    ''' GetUserUpdateInfo reads back. Str gives positive numbers a leading space.
    ''' </summary>
    Private Sub UpdateUserModified()
        Try
            UpdateData("s3ORDERS", "LASTUPDATE", "'" & Format(Now, "MM/dd/yyyy") & "'", "SYSID=" & iOrdNo)
            UpdateData("s3ORDERS", "LASTTIME", "'" & Format(Now, "HH:mm:ss") & "'", "SYSID=" & iOrdNo)
            UpdateData("s3ORDERS", "LASTUSER", Str(MyDad.UserId), "SYSID=" & iOrdNo)
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Updating the User Modified Details.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the customer's type code and sets the pricing flags as side effects. The query joins
    ''' the customer to its retail outlet, to the outlet's own customer record by CUSTOMERNO, and to
    ''' both type records. If the customer's own code is "E", the outlet's type code is returned
    ''' instead. bCalcPrices, bUseOutletDisc and iOutletID are read from the outlet's type row, and
    ''' iOutletID holds the outlet's customer SYSID. With no row, the result is "" and bCalcPrices
    ''' becomes True.
    ''' </summary>
    Private Function GetCustomerType(ByVal myCustID As String) As String
        Dim myTypeSet As New ADODB.Recordset
        Dim mySQLString As String = ""
        Dim myType As String
        myType = ""

        mySQLString = "SELECT s3CUSTOMERTYPES_1.CODE, s3CUSTOMERTYPES_1.DESCRIPTION, s3SALESOUTLETS.NAME AS OUTLET, " _
        & "s3CUSTOMERTYPES.CODE AS OUTLETTYPE, s3CUSTOMERTYPES.DESCRIPTION AS OUTLETNAME, s3CUSTOMER.SYSID AS OUTLETCUSTID, " _
        & "s3CUSTOMERTYPES.bSOAUTOCALC, s3CUSTOMERTYPES.bUSEOUTLETDISC " _
        & "FROM s3CUSTOMER RIGHT OUTER JOIN " _
        & "s3SALESOUTLETS ON s3CUSTOMER.CUSTOMERNO = s3SALESOUTLETS.CUSTOMERNO LEFT OUTER JOIN " _
        & "s3CUSTOMERTYPES ON s3SALESOUTLETS.TYPE = s3CUSTOMERTYPES.SYSID RIGHT OUTER JOIN " _
        & "s3CUSTOMER AS s3CUSTOMER_1 ON s3SALESOUTLETS.SYSID = s3CUSTOMER_1.RETAILOUTLET LEFT OUTER JOIN " _
        & "s3CUSTOMERTYPES AS s3CUSTOMERTYPES_1 ON s3CUSTOMER_1.TYPE = s3CUSTOMERTYPES_1.SYSID " _
        & "WHERE s3CUSTOMER_1.SYSID =" & myCustID

        myTypeSet.Open(mySQLString, MyDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        If myTypeSet.RecordCount > 0 Then
            If myTypeSet.Fields("CODE").Value <> "E" Then
                myType = myTypeSet.Fields("CODE").Value
            Else
                myType = FixNull(myTypeSet.Fields("OUTLETTYPE").Value)
            End If

            bCalcPrices = FixNullBool(myTypeSet.Fields("bSOAUTOCALC").Value)

            If FixNullBool(myTypeSet.Fields("bUSEOUTLETDISC").Value) Then
                bUseOutletDisc = True
                iOutletID = FixNullInt(myTypeSet.Fields("OUTLETCUSTID").Value)
            Else
                bUseOutletDisc = False
                iOutletID = 0
            End If
        Else
            bCalcPrices = True
        End If

        myTypeSet.Close()
        GetCustomerType = myType
    End Function

    ''' <summary>
    ''' Negative row handles are not data rows, so only a real focused row triggers the customer
    ''' pick.
    ''' </summary>
    Private Sub GridViewCusts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCusts.DoubleClick
        If GridViewCusts.FocusedRowHandle >= 0 Then
            btnUseCustDetails.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Enter on a focused data row picks the customer, the same as a double-click.
    ''' </summary>
    Private Sub GridViewCusts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewCusts.KeyDown
        If e.KeyCode = Keys.Enter Then
            If GridViewCusts.FocusedRowHandle >= 0 Then
                btnUseCustDetails.PerformClick()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Colours ready-to-use customers green and all others red. Any exception while reading the
    ''' cell is caught so the grid keeps drawing.
    ''' </summary>
    Private Sub GridViewCusts_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridViewCusts.RowStyle
        Try
            If GridViewCusts.GetRowCellValue(e.RowHandle, "STATUSID") = cnstCustStatusOK Then
                e.Appearance.ForeColor = Color.Green
            Else
                e.Appearance.ForeColor = Color.Red
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Double-click on a data row forwards to btnUseDelDetails.
    ''' </summary>
    Private Sub GridViewDels_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDels.DoubleClick
        If GridViewDels.FocusedRowHandle >= 0 Then
            btnUseDelDetails.PerformClick()
        End If
    End Sub

    Private Sub GridViewDels_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDels.KeyDown
        If e.KeyCode = Keys.Enter Then
            If GridViewDels.FocusedRowHandle >= 0 Then
                btnUseDelDetails.PerformClick()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses two separate Try blocks so a failure in the status colouring still lets default
    ''' delivery rows get their yellow background.
    ''' </summary>
    Private Sub GridViewDels_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridViewDels.RowStyle
        Try
            If GridViewDels.GetRowCellValue(e.RowHandle, "STATUSID") = cnstCustStatusOK Then
                e.Appearance.ForeColor = Color.Green
            Else
                e.Appearance.ForeColor = Color.Red
            End If
        Catch ex As Exception
        End Try
        Try
            If GridViewDels.GetRowCellValue(e.RowHandle, "DEFDEL") = True Then
                e.Appearance.BackColor = Color.Yellow
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closes the delivery panel the same way the customer handler closes its own panel.
    ''' </summary>
    Private Sub btnCancelDelDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelDelDetails.Click
        pDelFill.Visible = False
        pDelBottom.Dock = DockStyle.Fill
    End Sub

End Class
