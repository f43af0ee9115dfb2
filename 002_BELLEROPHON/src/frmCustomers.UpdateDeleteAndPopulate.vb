' Edits, deletes and extends customer records on the customers form. The update path checks that a
' changed account number is not already taken and that the required boxes are filled, then writes
' only the lookup columns whose change flags are set, followed by the main customer row and the
' address row. The combo handlers set those flags only outside new-record mode. Each lookup
' combo's SelectedIndex indexes a parallel array of SYSIDs that the Pop routines fill in the same
' order as the items. Delete removes the customer, then its addresses and discounts, and adding a
' discount inserts one discount row plus optional exclusion rows that point back to it.
Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click


        ' Leaving new-record mode means later combo selection changes set their update flags
        ' through the SelectedIndexChanged handlers.
        myNewMode = False
        Dim rsUpdate As New ADODB.Recordset
        Dim AccUsed As Boolean = False
        Dim ctl As Control
        Dim bEmptyBox As Boolean = False

        ' The uniqueness lookup runs only when the number differs from the old one, comparing the
        ' upper-cased old number with the box text as typed. With old "ab12", a box of "AB12"
        ' counts as unchanged and skips the lookup, while a box of "ab12" runs it.
        If UCase(myOldAccountNo) <> txtAccNo.Text Then
            Dim strSQL As String
            strSQL = "SELECT ACCOUNTNO FROM s3CUSTOMER WHERE ACCOUNTNO='" & Replace(txtAccNo.Text, "'", "''") & "'"
            ' A keyset cursor makes RecordCount report the real number of rows, so any matching
            ' row marks the number as used.
            rsUpdate.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If rsUpdate.RecordCount > 0 Then
                AccUsed = True
            End If

            rsUpdate.Close()
        End If

        If AccUsed = True Then
            s3GBCode.cMsgBoxOK("Ok", "The Account No you have entered already exists. Please enter another one.", "Error")
        Else


            ' Controls.Contains only the direct children of pCustomers, so controls inside nested
            ' containers are not checked. Every ComboBox apart from the two source combos must
            ' have non-empty text.
            For Each ctl In pCustomers.Controls
                If TypeOf ctl Is ComboBox Then
                    If (ctl.Name <> "cboxSourceMaster") And (ctl.Name <> "cboxSourceDetail") Then
                        If ctl.Text = "" Then
                            bEmptyBox = True
                        End If
                    End If
                End If
            Next

            ' TextBoxes other than mobile, fax, email, web and the fifth address line are
            ' mandatory, and a single empty one is enough to block the update.
            For Each ctl In pCustomers.Controls
                If TypeOf ctl Is TextBox Then
                    If (ctl.Name <> "txtMobile") And (ctl.Name <> "txtFaxno") And (ctl.Name <> "txtEmail") And (ctl.Name <> "txtWeb") And (ctl.Name <> "txtAdd5") Then
                        If ctl.Text = "" Then
                            bEmptyBox = True
                        End If
                    End If
                End If
            Next

            If bEmptyBox = True Then
                s3GBCode.cMsgBoxOK("Ok", "Not all the box's have been filled in. Please check and Re-Update.", "Error")
            Else

                Dim res As Long = s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Update the Customer Details?", "Confirm Update")

                ' The result is compared with 1, which this code treats as the first ("Yes")
                ' button.
                If res = 1 Then

                    myNewMode = False

                    Dim cmd As New OleDb.OleDbCommand

                    With myDad
                        Dim strUpdate, strAccNo As String
                        Dim strName As String

                        ' No transaction wraps the statements below. They run one at a time on the
                        ' shared OLE DB connection, so an exception after some have run leaves
                        ' those changes written and shows only the generic error message.
                        Try
                            strName = s3GBCode.CheckString(txtCustName.Text)
                            strAccNo = s3GBCode.CheckString(txtAccNo.Text)

                            ' Each lookup column is written only when its combo handler flagged
                            ' it. The value is the SYSID at the combo's SelectedIndex in the
                            ' matching array, so a selection of -1, or an array that is out of
                            ' step with the items, throws and lands in the Catch.
                            If myStatusUpdated = True Then
                                strUpdate = "UPDATE s3CUSTOMER SET STATUS = " & arrSTATUS(cboxStatus.SelectedIndex).SYSID.ToString
                                strUpdate = strUpdate & " WHERE SYSID='" + lblSYSID.Text + "'"
                                cmd.CommandText = strUpdate
                                cmd.Connection = .myOleConnection
                                cmd.ExecuteScalar()
                            End If

                            If myCustomerTypeUpdated = True Then
                                strUpdate = "UPDATE s3CUSTOMER SET TYPE = " & arrCUSTTYPE(cboxCustType.SelectedIndex).SYSID.ToString
                                strUpdate = strUpdate & " WHERE SYSID='" + lblSYSID.Text + "'"
                                cmd.CommandText = strUpdate
                                cmd.Connection = .myOleConnection
                                cmd.ExecuteScalar()
                            End If

                            If myRetailOutletUpdated = True Then
                                strUpdate = "UPDATE s3CUSTOMER SET RETAILOUTLET = " & arrOUTLET(cboxOutlet.SelectedIndex).SYSID.ToString
                                strUpdate = strUpdate & " WHERE SYSID='" + lblSYSID.Text + "'"
                                cmd.CommandText = strUpdate
                                cmd.Connection = .myOleConnection
                                cmd.ExecuteScalar()
                            End If

                            If myCreditCodeUpdated = True Then
                                strUpdate = "UPDATE s3CUSTOMER SET CREDITCODE = " & arrCREDITCODE(cboxCredCode.SelectedIndex).SYSID.ToString
                                strUpdate = strUpdate & " WHERE SYSID='" + lblSYSID.Text + "'"
                                cmd.CommandText = strUpdate
                                cmd.Connection = .myOleConnection
                                cmd.ExecuteScalar()
                            End If

                            If myManagerCodeUpdated = True Then
                                strUpdate = "UPDATE s3CUSTOMER SET MANAGERCODE = " & arrMANAGERCODE(cboxManagerCode.SelectedIndex).SYSID.ToString
                                strUpdate = strUpdate & " WHERE SYSID='" + lblSYSID.Text + "'"
                                cmd.CommandText = strUpdate
                                cmd.Connection = .myOleConnection
                                cmd.ExecuteScalar()
                            End If

                            If myCountryCodeUpdated = True Then
                                strUpdate = "UPDATE s3CUSTOMER SET COUNTRYCODE = " & arrCOUNTRYCODE(cboxCountryCode.SelectedIndex).SYSID.ToString
                                strUpdate = strUpdate & " WHERE SYSID='" + lblSYSID.Text + "'"
                                cmd.CommandText = strUpdate
                                cmd.Connection = .myOleConnection
                                cmd.ExecuteScalar()
                            End If

                            ' The source combos are optional in the empty-box check, but once
                            ' flagged their index must still be a valid entry in the arrays that
                            ' PopSourceMaster and PopSourceDetail fill.
                            If mySourceMasterUpdated = True Then
                                strUpdate = "UPDATE s3CUSTOMER SET SOURCEM = " & arrSOURCEMASTER(cboxSourceMaster.SelectedIndex).SYSID.ToString
                                strUpdate = strUpdate & " WHERE SYSID='" + lblSYSID.Text + "'"
                                cmd.CommandText = strUpdate
                                cmd.Connection = .myOleConnection
                                cmd.ExecuteScalar()
                            End If

                            If mySourceDetailUpdated = True Then
                                strUpdate = "UPDATE s3CUSTOMER SET SOURCED = " & arrSOURCEDETAIL(cboxSourceDetail.SelectedIndex).SYSID.ToString
                                strUpdate = strUpdate & " WHERE SYSID='" + lblSYSID.Text + "'"
                                cmd.CommandText = strUpdate
                                cmd.Connection = .myOleConnection
                                cmd.ExecuteScalar()
                            End If

                            ' The main row is always rewritten, whatever the flags, and is matched
                            ' on the customer's SYSID in lblSYSID.
                            strUpdate = "UPDATE s3CUSTOMER SET ACCOUNTNO = '" & strAccNo & "',"
                            strUpdate = strUpdate & "NAME ='" & strName & "',"
                            ' Val reads the leading number and Str formats it with a leading space
                            ' for non-negative values. For example, "1500abc" becomes 1500 and
                            ' then " 1500", and empty or non-numeric text writes 0.
                            strUpdate = strUpdate & "CREDITLIMIT =" & Str(Val(txtCreditLimit.Text)) & ","
                            strUpdate = strUpdate & "LASTUPDBY =" & Str(myDad.UserId) & ","
                            ' The last-update time is stored as text in month/day/year form with a
                            ' 24-hour clock, to the minute.
                            strUpdate = strUpdate & "LDATETIME ='" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
                            ' Boolean.ToString gives "True" or "False", which are written as
                            ' quoted strings.
                            strUpdate = strUpdate & "EXCLUDEMAIL='" & chkExcludeMail.Checked.ToString & "', "
                            strUpdate = strUpdate & "FORCEROUTE='" & cbForce.Checked.ToString & "' "

                            strUpdate = strUpdate & " WHERE SYSID='" + lblSYSID.Text + "'"
                            cmd.CommandText = strUpdate
                            cmd.Connection = .myOleConnection
                            cmd.ExecuteScalar()

                            ' The name-style address fields pass through s3GBCode.CheckString,
                            ' while phone, fax, mobile and the three address-role combos have
                            ' their single quotes doubled inline instead.
                            Dim cAdd1, cAdd2, cAdd3, cAdd4, cAdd5, cPostCode, cEmail, cWeb As String
                            Dim cCFN, cCSN, cCTit As String

                            cAdd1 = s3GBCode.CheckString(txtAdd1.Text)
                            cAdd2 = s3GBCode.CheckString(txtAdd2.Text)
                            cAdd3 = s3GBCode.CheckString(txtAdd3.Text)
                            cAdd4 = s3GBCode.CheckString(txtAdd4.Text)
                            cAdd5 = s3GBCode.CheckString(txtAdd5.Text)
                            cPostCode = s3GBCode.CheckString(txtPostCode.Text)
                            cEmail = s3GBCode.CheckString(txtEmail.Text)
                            cWeb = s3GBCode.CheckString(txtWeb.Text)
                            cCFN = s3GBCode.CheckString(txtContactF.Text)
                            cCSN = s3GBCode.CheckString(txtContactS.Text)
                            cCTit = s3GBCode.CheckString(cboxTitle.Text)

                            strUpdate = "UPDATE s3CUSTOMERADDRESSES SET ADDRESS1 = '" & cAdd1 & "',"
                            strUpdate = strUpdate & "ADDRESS2 ='" & cAdd2 & "',"
                            strUpdate = strUpdate & "ADDRESS3 ='" & cAdd3 & "',"
                            strUpdate = strUpdate & "ADDRESS4 ='" & cAdd4 & "',"
                            strUpdate = strUpdate & "ADDRESS5 ='" & cAdd5 & "',"
                            strUpdate = strUpdate & "POSTCODE ='" & cPostCode & "',"
                            strUpdate = strUpdate & "TELNO ='" & Replace(txtTelno.Text, "'", "''") & "',"
                            strUpdate = strUpdate & "FAX ='" & Replace(txtFaxno.Text, "'", "''") & "',"
                            strUpdate = strUpdate & "MOBILE ='" & Replace(txtMobile.Text, "'", "''") & "',"
                            strUpdate = strUpdate & "EMAIL ='" & cEmail & "',"
                            strUpdate = strUpdate & "WEBSITE ='" & cWeb & "',"
                            strUpdate = strUpdate & "INVOICE ='" & Replace(cboxInvoice.Text, "'", "''") & "',"
                            strUpdate = strUpdate & "DELIVERY ='" & Replace(cboxDelivery.Text, "'", "''") & "',"
                            strUpdate = strUpdate & "HEADOFFICE ='" & Replace(cboxHeadOffice.Text, "'", "''") & "',"
                            strUpdate = strUpdate & "CONTACTFORENAME ='" & cCFN & "',"
                            strUpdate = strUpdate & "CONTACTSURNAME ='" & cCSN & "',"
                            strUpdate = strUpdate & "CONTACTTITLE ='" & cCTit & "'"

                            ' The address row is matched on its own SYSID in lblADDSYSID, not on
                            ' the customer's SYSID.
                            strUpdate = strUpdate & " WHERE SYSID='" + lblADDSYSID.Text + "'"

                            cmd.CommandText = strUpdate
                            cmd.Connection = .myOleConnection
                            cmd.ExecuteScalar()

                            ' This message is reached only when every statement above completed
                            ' without an exception.
                            s3GBCode.cMsgBoxOK("Ok", "The Customer Details have been Updated.", "Update Complete")

                        Catch ex As Exception
                            s3GBCode.cMsgBoxOK("Ok", "Error Updating the Customer Details.", "Error")

                        End Try

                    End With


                End If   ' "Are you sure ..." condition prompt

            End If	 ' Any empty boxes
        End If

    End Sub

    ''' <summary>
    ''' Outside new-record mode, a status change marks STATUS to be written on the next update.
    ''' While myNewMode is True, changes are not flagged. The type and outlet handlers below follow
    ''' the same rule.
    ''' </summary>
    Private Sub cboxStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxStatus.SelectedIndexChanged
        If myNewMode = False Then
            myStatusUpdated = True
        End If
    End Sub

    Private Sub cboxCustType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxCustType.KeyUp
        ' On each key release, the combo and the key event are handed to s3GBCode.AutoComplete.
        s3GBCode.AutoComplete(cboxCustType, e)
    End Sub

    Private Sub cboxCustType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxCustType.SelectedIndexChanged
        If myNewMode = False Then
            myCustomerTypeUpdated = True
        End If
    End Sub

    Private Sub cboxOutlet_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxOutlet.KeyUp
        s3GBCode.AutoComplete(cboxOutlet, e)
    End Sub

    Private Sub cboxOutlet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxOutlet.SelectedIndexChanged
        If myNewMode = False Then
            myRetailOutletUpdated = True
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click


        myNewMode = False
        ' The delete runs only when the answer is 1, the "Yes" button.
        Dim res As Long = s3GBCode.cMsgBox("Yes", "No", "Warning: This operation cannot be undone." & vbCrLf & "Are you sure you want to Delete this Customer and all Address information?", "Confirm Delete")

        If res = 1 Then

            Dim cmd As New OleDb.OleDbCommand
            With myDad

                Dim strDelete As String

                Try
                    ' The customer row goes first, with SYSID inserted unquoted, so lblSYSID must
                    ' hold a number. A failure here exits before the addresses or discounts are
                    ' touched.
                    strDelete = "DELETE FROM s3CUSTOMER WHERE SYSID=" & lblSYSID.Text
                    cmd.CommandText = strDelete
                    cmd.Connection = .myOleConnection
                    cmd.ExecuteScalar()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("Ok", "Error Deleting Customer Details.", "Error")
                    Exit Sub
                End Try

                ' The address and discount deletes each have their own Try, so a failure is
                ' reported and the next step still runs. The final "Deleted" message appears
                ' either way.
                Try
                    strDelete = "DELETE FROM s3CUSTOMERADDRESSES WHERE CUSTOMERID=" & lblSYSID.Text
                    cmd.CommandText = strDelete
                    cmd.Connection = .myOleConnection
                    cmd.ExecuteScalar()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("Ok", "Error Deleting Customer Address Details.", "Error")
                End Try

                Try
                    strDelete = "DELETE FROM s3CUSTOMERDISCOUNTS WHERE cCUSTID=" & lblSYSID.Text
                    cmd.CommandText = strDelete
                    cmd.Connection = .myOleConnection
                    cmd.ExecuteScalar()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("Ok", "Error Deleting Customer Discount Details.", "Error")
                End Try


                ' Raises the Previous button's Click as though it had been pressed, before the
                ' completion message is shown.
                btnPrevious.PerformClick()

                s3GBCode.cMsgBoxOK("Ok", "The Customer has been Deleted.", "Delete Complete")

            End With

        End If

    End Sub


    ''' <summary>
    ''' Fills the combo and arrSOURCEMASTER in the same SOURCENAME order, so index i of the combo
    ''' maps to arrSOURCEMASTER(i).SYSID. ReDim arr(n) makes n+1 slots: with 3 rows the array has
    ''' indexes 0 to 3 and the last slot keeps default values. With no rows, neither the combo nor
    ''' the array is cleared, so the previous list stays.
    ''' </summary>
    Private Sub PopSourceMaster(ByVal myComboBox As ComboBox)

        Try
            Dim rsFill As New ADODB.Recordset
            Dim strSQL As String

            strSQL = "SELECT * FROM s3MARKETLEADS ORDER BY SOURCENAME ASC"
            rsFill.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If rsFill.RecordCount > 0 Then
                rsFill.MoveFirst()
                myComboBox.Items.Clear()
                ReDim arrSOURCEMASTER(rsFill.RecordCount)
                Dim i As Short
                ' The Short counter limits the loop to 32,767 rows.
                For i = 0 To (rsFill.RecordCount - 1)
                    arrSOURCEMASTER(i).SYSID = rsFill("SYSID").Value
                    arrSOURCEMASTER(i).SOURCENAME = rsFill("SOURCENAME").Value
                    myComboBox.Items.Add(rsFill("SOURCENAME").Value)
                    rsFill.MoveNext()
                Next

            End If

            rsFill.Close()

        Catch ex As Exception

            s3GBCode.cMsgBoxOK("Ok", "Error Populating Source Master.", "Error")

        End Try

    End Sub

    ''' <summary>
    ''' Does nothing until a master is chosen. It then lists the rows whose SOURCEPARENT is the
    ''' selected master's SYSID. Unlike the master list, an empty result clears the combo items,
    ''' although arrSOURCEDETAIL keeps its previous contents.
    ''' </summary>
    Private Sub PopSourceDetail(ByVal myComboBox As ComboBox)

        If cboxSourceMaster.SelectedIndex >= 0 Then

            Try
                Dim rsFill As New ADODB.Recordset
                Dim strSQL As String

                ' The master's SYSID comes from arrSOURCEMASTER at the master combo's index, so
                ' the master list must have been filled by PopSourceMaster first.
                strSQL = "SELECT * FROM s3MARKETLEADS WHERE SOURCEPARENT=" & arrSOURCEMASTER(cboxSourceMaster.SelectedIndex).SYSID.ToString & " ORDER BY SOURCENAME ASC"
                rsFill.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                If rsFill.RecordCount > 0 Then
                    rsFill.MoveFirst()
                    myComboBox.Items.Clear()
                    ReDim arrSOURCEDETAIL(rsFill.RecordCount)
                    Dim i As Short
                    For i = 0 To (rsFill.RecordCount - 1)
                        arrSOURCEDETAIL(i).SYSID = rsFill("SYSID").Value
                        arrSOURCEDETAIL(i).SOURCENAME = rsFill("SOURCENAME").Value
                        myComboBox.Items.Add(rsFill("SOURCENAME").Value)
                        rsFill.MoveNext()
                    Next
                Else
                    myComboBox.Items.Clear()
                End If

                rsFill.Close()

            Catch ex As Exception

                s3GBCode.cMsgBoxOK("Ok", "Error Populating Source Detail.", "Error")

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Loads order types in the order the query returns them. The combo shows lDESC, and
    ''' arrORDTYPES keeps each SYSID with its description at the same index.
    ''' </summary>
    Private Sub PopOrdType(ByVal myCombobox As ComboBox)

        Try
            Dim rsFill As New ADODB.Recordset
            Dim strSQL As String

            strSQL = "SELECT * FROM s3ORDERTYPELEVEL2"
            rsFill.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If rsFill.RecordCount > 0 Then
                rsFill.MoveFirst()
                myCombobox.Items.Clear()
                ReDim arrORDTYPES(rsFill.RecordCount)
                Dim i As Short
                For i = 0 To (rsFill.RecordCount - 1)
                    arrORDTYPES(i).SYSID = rsFill("SYSID").Value
                    arrORDTYPES(i).DESC = rsFill("lDESC").Value
                    myCombobox.Items.Add(rsFill("lDESC").Value)
                    rsFill.MoveNext()
                Next

            End If

            rsFill.Close()

        Catch ex As Exception

            s3GBCode.cMsgBoxOK("Ok", "Error Populating Order Types.", "Error")

        End Try

    End Sub

    ''' <summary>
    ''' The combo shows the short code sTYPECODE, while arrPRODTYPES stores sTYPEDESC as DESC.
    ''' cboxProdType_SelectedIndexChanged later shows that description in lblProdTypeDesc.
    ''' </summary>
    Private Sub PopProdType(ByVal myCombobox As ComboBox)

        Try
            Dim rsFill As New ADODB.Recordset
            Dim strSQL As String

            strSQL = "SELECT * FROM s3STOCKTYPES"
            rsFill.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If rsFill.RecordCount > 0 Then
                rsFill.MoveFirst()
                myCombobox.Items.Clear()
                ReDim arrPRODTYPES(rsFill.RecordCount)
                Dim i As Short
                For i = 0 To (rsFill.RecordCount - 1)
                    arrPRODTYPES(i).SYSID = rsFill("SYSID").Value
                    arrPRODTYPES(i).DESC = rsFill("sTYPEDESC").Value
                    myCombobox.Items.Add(rsFill("sTYPECODE").Value)
                    rsFill.MoveNext()
                Next

            End If

            rsFill.Close()

        Catch ex As Exception

            s3GBCode.cMsgBoxOK("Ok", "Error Populating Product Types.", "Error")

        End Try

    End Sub

    ''' <summary>
    ''' The list is queried again each time the drop-down opens, so it reflects the database at that
    ''' moment. For the detail combo, it reflects the master selected at that moment.
    ''' </summary>
    Private Sub cboxSourceMaster_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSourceMaster.DropDown
        PopSourceMaster(Me.cboxSourceMaster)
    End Sub

    Private Sub cboxSourceMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxSourceMaster.KeyPress
        ' Discarding every key press stops typing in the combo, so its text can only come from
        ' picking a list item.
        e.Handled = True
    End Sub

    Private Sub cboxSourceDetail_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSourceDetail.DropDown
        PopSourceDetail(Me.cboxSourceDetail)
    End Sub

    Private Sub cboxSourceDetail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxSourceDetail.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The date panel is shown only while the time limit is ticked. btnAddDisc_Click reads the same
    ''' box to choose between saving the picked dates or NULL.
    ''' </summary>
    Private Sub chkboxTimeLimit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxTimeLimit.CheckedChanged
        If Me.chkboxTimeLimit.Checked = True Then
            Me.pDiscDates.Visible = True
        Else
            Me.pDiscDates.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the order-type panel only while the box is ticked. btnAddDisc_Click uses the same box
    ''' to decide whether an order type or NULL is saved.
    ''' </summary>
    Private Sub chkboxOrderType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxOrderType.CheckedChanged
        If Me.chkboxOrderType.Checked = True Then
            Me.pOrdTypes.Visible = True
        Else
            Me.pOrdTypes.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Ticking product type also unticks the exclusion box. Unticking product type leaves the
    ''' exclusion box as it was.
    ''' </summary>
    Private Sub chkboxProdType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxProdType.CheckedChanged
        If Me.chkboxProdType.Checked = True Then
            Me.pProdTypes.Visible = True
            Me.chkboxExclude.Checked = False
        Else
            Me.pProdTypes.Visible = False
        End If
    End Sub

    Private Sub cboxProdType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxProdType.DropDown
        PopProdType(Me.cboxProdType)
    End Sub

    Private Sub cboxProdType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxProdType.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboxProdType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxProdType.SelectedIndexChanged
        ' Shows the description stored for the picked code, then sets bProdTypeChange.
        Me.lblProdTypeDesc.Text = arrPRODTYPES(Me.cboxProdType.SelectedIndex).DESC
        bProdTypeChange = True
    End Sub

    Private Sub btnAddDisc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddDisc.Click

        ' The confirmation is asked only when CheckForDiscErrors returns False.
        Dim bError As Boolean = CheckForDiscErrors()

        If bError = False Then
            Dim res As Long = s3GBCode.cMsgBox("Yes", "No", "Add This Discount To The Customer?", "Please Confirm")

            If res = 1 Then
                ' CDbl parses with the current culture, while the value is written later with the
                ' invariant culture. For example, "12,5" under a comma-decimal culture becomes
                ' 12.5 and is written as "12.5".
                Dim dDisc As Double = CDbl(Me.txtDisc.Text)
                Dim strFldNames As String = ""
                Dim strFldVals As String = ""

                ' The new discount SYSID is kept as a string so that each exclusion row below can
                ' reference it in cDISCSYSID.
                Dim nNewDiscSysid As Int64 = s3GBCode.GetNewSeed(myDad)
                Dim strNewDiscSysId As String = nNewDiscSysid.ToString

                ' The values are appended in the same order as the twelve column names listed
                ' below; adding or moving a column means changing both lists together.
                strFldVals = strFldVals & strNewDiscSysId & ","
                strFldVals = strFldVals & Me.lblSYSID.Text & ","
                strFldVals = strFldVals & dDisc.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","

                ' An unticked option writes NULL in its place, so the value count stays at twelve.
                ' Dates are quoted and written month first.
                If Me.chkboxTimeLimit.Checked = True Then
                    strFldVals = strFldVals & "'" & Format(Me.dtpStartDate.Value, "MM/dd/yyyy") & "',"
                    strFldVals = strFldVals & "'" & Format(Me.dtpEndDate.Value, "MM/dd/yyyy") & "',"
                Else
                    strFldVals = strFldVals & "NULL,NULL,"
                End If

                ' The order, product and range IDs are taken from their arrays at each combo's
                ' SelectedIndex, so a ticked option needs a selected item.
                If Me.chkboxOrderType.Checked = True Then
                    strFldVals = strFldVals & arrORDTYPES(Me.cboxOrdType.SelectedIndex).SYSID.ToString & ","
                Else
                    strFldVals = strFldVals & "NULL,"
                End If

                If Me.chkboxProdType.Checked = True Then
                    strFldVals = strFldVals & arrPRODTYPES(Me.cboxProdType.SelectedIndex).SYSID.ToString & ","
                Else
                    strFldVals = strFldVals & "NULL,"
                End If

                If Me.chkboxRange.Checked = True Then
                    strFldVals = strFldVals & arrRANGES(Me.cboxRange.SelectedIndex).SYSID.ToString & ","
                Else
                    strFldVals = strFldVals & "NULL,"
                End If

                ' The current user is recorded as both adder and last updater, with the same
                ' current time for both timestamps.
                strFldVals = strFldVals & Str(myDad.UserId) & ","
                strFldVals = strFldVals & "'" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
                strFldVals = strFldVals & Str(myDad.UserId) & ","
                strFldVals = strFldVals & "'" & Format(Now, "MM/dd/yyyy HH:mm") & "'"

                strFldNames = "SYSID,cCUSTID,cDISCOUNT,cDISCOUNTSTARTDATE,cDISCOUNTENDDATE,cORDTYPE,cPRODTYPE,cRANGETYPE,cADDEDBY,cADATETIME,cLUPDBY,cLDATETIME"

                SaveData("s3CUSTOMERDISCOUNTS", strFldNames, strFldVals)

                ' Writes one exclusion row for each ticked item in lviewProdTypes. Each row gets a
                ' fresh SYSID, uses the item's third column as the product type, and is linked to
                ' the new discount through cDISCSYSID.
                If Me.chkboxExclude.Checked = True Then
                    Dim j As Short = 0

                    strFldNames = "SYSID,cCUSTID,cDISCSYSID,cPRODTYPE"

                    For j = 0 To (Me.lviewProdTypes.Items.Count - 1)
                        If Me.lviewProdTypes.Items(j).Checked = True Then
                            nNewDiscSysid = s3GBCode.GetNewSeed(myDad)
                            strFldVals = nNewDiscSysid.ToString & ","
                            strFldVals = strFldVals & Me.lblSYSID.Text & ","
                            strFldVals = strFldVals & strNewDiscSysId & ","
                            strFldVals = strFldVals & Me.lviewProdTypes.Items(j).SubItems(2).Text
                            SaveData("s3CUSTOMERDISCOUNTSEXCLUSIONS", strFldNames, strFldVals)
                        End If
                    Next
                End If

                ' The discount inputs are reset first, then the customer's discount list is
                ' reloaded so that it includes the new row.
                ResetDisc()

                PopCustDiscs()


            End If

        End If

    End Sub

End Class
