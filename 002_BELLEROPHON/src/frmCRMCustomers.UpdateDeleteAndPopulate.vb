' Edits an existing customer record: it saves changed customer and address details, deletes a
' customer together with its address and discount rows, fills lookup combo boxes, and adds
' discounts with optional product-type exclusions. Reads go through ADODB Recordsets on
' myDad.myConnection, while writes go through OleDbCommand on myDad's myOleConnection. Each Pop
' method fills a combo and a parallel array in the same order, so a combo's SelectedIndex finds
' the row's SYSID in its array. Combo SelectedIndexChanged handlers set change flags only outside
' new mode, and btnUpdate_Click reads those flags to decide which lookup columns to write.
' lblSYSID holds the current customer's key for every update and delete.
Imports ADODB
Imports System.Data.OleDb

Partial Public Class frmCRMCustomers
    Inherits System.Windows.Forms.Form

#Region "BUTTON AND FIELD CLICKS"

    ''' <summary>
    ''' Passes three gates in order before writing anything: the account number must not already be
    ''' in use, every required box must be filled, and the user must confirm. Only then does it run
    ''' one UPDATE per flagged lookup column, then the main customer row, then the address row.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        myNewMode = False
        Dim rstCheck As New Recordset
        Dim sSQL As String
        Dim bCustTaken As Boolean
        bCustTaken = False

        ' The duplicate query runs only when the typed number differs from the upper-cased old
        ' number. For example, an old value of "ab12" with "AB12" typed is treated as unchanged,
        ' but "ab12" typed is compared against the table.
        If UCase(myOldAccountNo) <> txtAccNo.Text Then
            ' Check If Account No Already Exists - MAX 5 CHAR
            sSQL = "SELECT ACCOUNTNO FROM s3CUSTOMER WHERE ACCOUNTNO='" & Replace(txtAccNo.Text, "'", "''") & "'"
            ' A keyset cursor gives a real RecordCount, which the test below needs; a forward-only
            ' ADO cursor would report -1.
            rstCheck.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            ' Any matching row at all counts as taken, whatever its SYSID.
            If rstCheck.RecordCount > 0 Then
                bCustTaken = True
            End If
            rstCheck.Close()
        End If


        If bCustTaken = True Then
            s3GBCode.cMsgBoxOK("Ok", "The Account No you have entered already exists. Please enter another one.", "Error", False, False)
        Else

            ' Once set, FoundCtrl is never cleared by either loop, so a single blank box is enough
            ' to block the update.
            Dim FoundCtrl As Boolean = False

            ' CHECK COMBO BOXES
            For Each myControl As Control In pCustomers.Controls
                ' Only direct children of pCustomers are visited. Controls nested inside a child
                ' container are not checked. Every combo here except the two source combos must
                ' have text.
                If TypeOf myControl Is ComboBox Then
                    If myControl.Name <> "cboxSourceMaster" And myControl.Name <> "cboxSourceDetail" Then
                        If myControl.Text = "" Then
                            FoundCtrl = True
                        End If
                    End If
                End If
            Next

            ' CHECK TEXT BOXES
            For Each myControl As Control In pCustomers.Controls
                If TypeOf myControl Is TextBox Then
                    ' Mobile, fax, email, web and the fifth address line are optional, and every
                    ' other text box is required. A box that holds only spaces is not "" and so
                    ' passes.
                    If myControl.Name <> "txtMobile" And _
                        myControl.Name <> "txtFaxno" And _
                        myControl.Name <> "txtEmail" And _
                        myControl.Name <> "txtWeb" And _
                        myControl.Name <> "txtAdd5" Then

                        If myControl.Text = "" Then
                            FoundCtrl = True
                        End If

                    End If
                End If
            Next

            If FoundCtrl = True Then
                s3GBCode.cMsgBoxOK("Ok", "Not all the box's have been filled in. Please check and Re-Update.", "Error", False, False)
            Else

                Dim aMsg As Long
                aMsg = s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Update the Customer Details?", "Confirm Update", False, False)
                ' A return value of 1 from cMsgBox is treated as the first button, "Yes". Any
                ' other value skips the update silently.
                If aMsg = 1 Then
                    myNewMode = False
                    Try
                        Dim myCmd As New OleDbCommand
                        Dim x As frmBellerophon = myDad
                        Dim CustName As String
                        Dim sAccNo As String
                        ' Name and account number go through CheckString before they are placed
                        ' inside quoted literals in the SQL below.
                        CustName = s3GBCode.CheckString(txtCustName.Text)
                        sAccNo = s3GBCode.CheckString(txtAccNo.Text)

                        ' Update status
                        If myStatusUpdated = True Then
                            sSQL = "UPDATE s3CUSTOMER SET STATUS = " & arrSTATUS(cboxStatus.SelectedIndex).SYSID.ToString
                            sSQL = sSQL & " WHERE SYSID='" & lblSYSID.Text & "'"
                            myCmd.CommandText = sSQL
                            myCmd.Connection = x.myOleConnection
                            ' ExecuteScalar is used only to run the statement, and its result is
                            ' ignored. Each statement takes effect on its own, with no transaction
                            ' around them.
                            myCmd.ExecuteScalar()
                        End If

                        ' Update Customer Type
                        If myCustomerTypeUpdated = True Then
                            sSQL = "UPDATE s3CUSTOMER SET TYPE = " & arrCUSTTYPE(cboxCustType.SelectedIndex).SYSID.ToString
                            sSQL = sSQL & " WHERE SYSID='" & lblSYSID.Text & "'"
                            myCmd.CommandText = sSQL
                            myCmd.Connection = x.myOleConnection
                            myCmd.ExecuteScalar()
                        End If

                        ' Update Retail Outlet
                        If myRetailOutletUpdated = True Then
                            sSQL = "UPDATE s3CUSTOMER SET RETAILOUTLET = " & arrOUTLET(cboxOutlet.SelectedIndex).SYSID.ToString
                            sSQL = sSQL & " WHERE SYSID='" & lblSYSID.Text & "'"
                            myCmd.CommandText = sSQL
                            myCmd.Connection = x.myOleConnection
                            myCmd.ExecuteScalar()
                        End If

                        ' Update Credit Code
                        If myCreditCodeUpdated = True Then
                            sSQL = "UPDATE s3CUSTOMER SET CREDITCODE = " & arrCREDITCODE(cboxCredCode.SelectedIndex).SYSID.ToString
                            sSQL = sSQL & " WHERE SYSID='" & lblSYSID.Text & "'"
                            myCmd.CommandText = sSQL
                            myCmd.Connection = x.myOleConnection
                            myCmd.ExecuteScalar()
                        End If

                        ' Update Manager Code
                        If myManagerCodeUpdated = True Then
                            sSQL = "UPDATE s3CUSTOMER SET MANAGERCODE = " & arrMANAGERCODE(cboxManagerCode.SelectedIndex).SYSID.ToString
                            sSQL = sSQL & " WHERE SYSID='" & lblSYSID.Text & "'"
                            myCmd.CommandText = sSQL
                            myCmd.Connection = x.myOleConnection
                            myCmd.ExecuteScalar()
                        End If

                        ' Update Country Code
                        If myCountryCodeUpdated = True Then
                            sSQL = "UPDATE s3CUSTOMER SET COUNTRYCODE = " & arrCOUNTRYCODE(cboxCountryCode.SelectedIndex).SYSID.ToString
                            sSQL = sSQL & " WHERE SYSID='" & lblSYSID.Text & "'"
                            myCmd.CommandText = sSQL
                            myCmd.Connection = x.myOleConnection
                            myCmd.ExecuteScalar()
                        End If

                        ' Update Source Master
                        If mySourceMasterUpdated = True Then
                            sSQL = "UPDATE s3CUSTOMER SET SOURCEM = " & arrSOURCEMASTER(cboxSourceMaster.SelectedIndex).SYSID.ToString
                            sSQL = sSQL & " WHERE SYSID='" & lblSYSID.Text & "'"
                            myCmd.CommandText = sSQL
                            myCmd.Connection = x.myOleConnection
                            myCmd.ExecuteScalar()
                        End If

                        ' Update Source Detail
                        If mySourceDetailUpdated = True Then
                            sSQL = "UPDATE s3CUSTOMER SET SOURCED = " & arrSOURCEDETAIL(cboxSourceDetail.SelectedIndex).SYSID.ToString
                            sSQL = sSQL & " WHERE SYSID='" & lblSYSID.Text & "'"
                            myCmd.CommandText = sSQL
                            myCmd.Connection = x.myOleConnection
                            myCmd.ExecuteScalar()
                        End If


                        Dim myNotify As Long = 0
                        Dim myClassify As Long = 0

                        ' Builds the main customer row. The credit limit is the one value bound as
                        ' a parameter, and OleDb matches it to the ? by position, not by the
                        ' "@CREDITLIMIT" name. Str turns the user ID into text with a leading
                        ' space for non-negative numbers, so 42 becomes " 42".
                        sSQL = "UPDATE s3CUSTOMER SET ACCOUNTNO = '" & sAccNo & "',"
                        sSQL = sSQL & "NAME ='" & CustName & "',"
                        sSQL = sSQL & "CREDITLIMIT = ?,"
                        sSQL = sSQL & "LASTUPDBY =" & Str(myDad.UserId) & ","
                        ' The timestamp is written month first with a four-digit year and a
                        ' 24-hour clock, with no seconds.
                        sSQL = sSQL & "LDATETIME ='" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
                        ' Boolean.ToString yields "True" or "False", so these two columns receive
                        ' that text.
                        sSQL = sSQL & "EXCLUDEMAIL='" & chkExcludeMail.Checked.ToString & "', "
                        sSQL = sSQL & "FORCEROUTE='" & cbForce.Checked.ToString & "' "
                        sSQL = sSQL & " WHERE SYSID='" & lblSYSID.Text & "'"
                        myCmd.CommandText = sSQL
                        myCmd.Connection = x.myOleConnection
                        ' Clearing before and after the call keeps exactly one parameter for the
                        ' single ? and stops it from carrying over to the address UPDATE, which
                        ' has no placeholder. The credit limit is passed as the raw text of the
                        ' box.
                        myCmd.Parameters.Clear()
                        myCmd.Parameters.AddWithValue("@CREDITLIMIT", txtCreditLimit.Text)
                        myCmd.ExecuteScalar()
                        myCmd.Parameters.Clear()

                        ' UPDATE ADDRESS FIELDS
                        Dim myAdd1 As String
                        Dim myAdd2 As String
                        Dim myAdd3 As String
                        Dim myAdd4 As String
                        Dim myAdd5 As String
                        Dim myPost As String
                        Dim EmailAdd As String
                        Dim myWeb As String
                        Dim FCont As String
                        Dim SCont As String
                        Dim myTitle As String

                        myAdd1 = s3GBCode.CheckString(txtAdd1.Text)
                        myAdd2 = s3GBCode.CheckString(txtAdd2.Text)
                        myAdd3 = s3GBCode.CheckString(txtAdd3.Text)
                        myAdd4 = s3GBCode.CheckString(txtAdd4.Text)
                        myAdd5 = s3GBCode.CheckString(txtAdd5.Text)
                        myPost = s3GBCode.CheckString(txtPostCode.Text)
                        EmailAdd = s3GBCode.CheckString(txtEmail.Text)
                        myWeb = s3GBCode.CheckString(txtWeb.Text)
                        FCont = s3GBCode.CheckString(txtContactF.Text)
                        SCont = s3GBCode.CheckString(txtContactS.Text)
                        myTitle = s3GBCode.CheckString(cboxTitle.Text)

                        ' The address row is keyed by lblADDSYSID, not by the customer SYSID.
                        ' Values that skip CheckString have their single quotes doubled instead,
                        ' so "O'Brien" becomes "O''Brien" inside the literal.
                        sSQL = "UPDATE s3CUSTOMERADDRESSES SET ADDRESS1 = '" & myAdd1 & "',"
                        sSQL = sSQL & "ADDRESS2 ='" & myAdd2 & "',"
                        sSQL = sSQL & "ADDRESS3 ='" & myAdd3 & "',"
                        sSQL = sSQL & "ADDRESS4 ='" & myAdd4 & "',"
                        sSQL = sSQL & "ADDRESS5 ='" & myAdd5 & "',"
                        sSQL = sSQL & "POSTCODE ='" & myPost & "',"
                        sSQL = sSQL & "TELNO ='" & Replace(txtTelno.Text, "'", "''") & "',"
                        sSQL = sSQL & "FAX ='" & Replace(txtFaxno.Text, "'", "''") & "',"
                        sSQL = sSQL & "MOBILE ='" & Replace(txtMobile.Text, "'", "''") & "',"
                        sSQL = sSQL & "EMAIL ='" & EmailAdd & "',"
                        sSQL = sSQL & "WEBSITE ='" & myWeb & "',"
                        sSQL = sSQL & "INVOICE ='" & Replace(cboxInvoice.Text, "'", "''") & "',"
                        sSQL = sSQL & "DELIVERY ='" & Replace(cboxDelivery.Text, "'", "''") & "',"
                        sSQL = sSQL & "HEADOFFICE ='" & Replace(cboxHeadOffice.Text, "'", "''") & "',"
                        sSQL = sSQL & "CONTACTFORENAME ='" & FCont & "',"
                        sSQL = sSQL & "CONTACTSURNAME ='" & SCont & "',"
                        sSQL = sSQL & "CONTACTTITLE ='" & myTitle & "'"
                        sSQL = sSQL & " WHERE SYSID='" & lblADDSYSID.Text & "'"
                        myCmd.CommandText = sSQL
                        myCmd.Connection = x.myOleConnection
                        myCmd.ExecuteScalar()

                        ' Reached only if every statement above ran without raising an exception.
                        s3GBCode.cMsgBoxOK("Ok", "The Customer Details have been Updated.", "Update Complete", False, False)

                    Catch ex As Exception
                        ' Any failure in any statement ends up here with one generic message.
                        ' Statements that had already run stay applied.
                        s3GBCode.cMsgBoxOK("Ok", "Error Updating the Customer Details.", "Error", False, False)
                    End Try
                End If ' Confirm Update
            End If ' FoundCtrl

        End If ' bCustTaken

    End Sub

    ''' <summary>
    ''' Selections made while myNewMode is True are not recorded as edits, so btnUpdate_Click will
    ''' not write this column for them.
    ''' </summary>
    Private Sub cboxStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxStatus.SelectedIndexChanged
        If Not myNewMode Then
            myStatusUpdated = True
        End If
    End Sub

    ''' <summary>
    ''' Passes each key release to s3GBCode.AutoComplete together with this combo.
    ''' </summary>
    Private Sub cboxCustType_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxCustType.KeyUp
        s3GBCode.AutoComplete(cboxCustType, e)
    End Sub

    Private Sub cboxCustType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxCustType.SelectedIndexChanged
        If Not myNewMode Then
            myCustomerTypeUpdated = True
        End If
    End Sub

    Private Sub cboxOutlet_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxOutlet.KeyUp
        s3GBCode.AutoComplete(cboxOutlet, e)
    End Sub

    Private Sub cboxOutlet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxOutlet.SelectedIndexChanged
        If Not myNewMode Then
            myRetailOutletUpdated = True
        End If
    End Sub

    ''' <summary>
    ''' Deletes in a fixed order. If removing the customer row fails, the method exits before
    ''' touching addresses or discounts. The address and discount deletes each have their own Try,
    ''' so a failure in one still lets the next run.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        myNewMode = False
        Dim aMsg As Long
        aMsg = s3GBCode.cMsgBox("Yes", "No", "Warning: This operation cannot be undone." & vbNewLine & "Are you sure you want to Delete this Customer and all Address information?", "Confirm Delete", False, False)

        If aMsg = 1 Then
            Dim myCmd As New OleDbCommand
            Dim x As frmBellerophon = myDad
            Dim sSQL As String

            ' Delete Customers
            Try
                ' Unlike the UPDATEs, this compares SYSID unquoted. An empty lblSYSID leaves
                ' "WHERE SYSID=" with nothing after it, which fails and shows the error below.
                sSQL = "DELETE FROM s3CUSTOMER WHERE SYSID=" & lblSYSID.Text
                myCmd.CommandText = sSQL
                myCmd.Connection = x.myOleConnection
                myCmd.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Deleting Customer Details.", "Error", False, False)
                Exit Sub
            End Try

            ' Delete Addresses
            Try
                sSQL = "DELETE FROM s3CUSTOMERADDRESSES WHERE CUSTOMERID=" & lblSYSID.Text
                myCmd.CommandText = sSQL
                myCmd.Connection = x.myOleConnection
                myCmd.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Deleting Customer Address Details.", "Error", False, False)
            End Try

            ' Delete Discounts
            Try
                sSQL = "DELETE FROM s3CUSTOMERDISCOUNTS WHERE cCUSTID=" & lblSYSID.Text
                myCmd.CommandText = sSQL
                myCmd.Connection = x.myOleConnection
                myCmd.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Deleting Customer Discount Details.", "Error", False, False)
            End Try


            ' Runs btnPrevious's Click handler before the message, so the form moves off the
            ' deleted record.
            btnPrevious.PerformClick()
            ' Shown even after an address or discount delete failed, following that failure's own
            ' error message.
            s3GBCode.cMsgBoxOK("Ok", "The Customer has been Deleted.", "Delete Complete", False, False)
        End If
    End Sub

#End Region

#Region "POPULATION"

    ''' <summary>
    ''' Loads every market-lead row sorted by name. ReDim arr(n) makes n+1 slots, numbered 0 to n,
    ''' and the loop fills only 0 to n-1. For example, three rows give four slots with slots 0 to 2
    ''' filled. Item i of the combo and slot i of the array always describe the same row.
    ''' </summary>
    Private Sub PopSourceMaster(ByVal myComboBox As ComboBox)
        Try
            Dim rstList As New ADODB.Recordset
            Dim sSQL As String
            sSQL = "SELECT * FROM s3MARKETLEADS ORDER BY SOURCENAME ASC"
            rstList.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            ' When the table is empty, the combo keeps its previous items and the array is left as
            ' it was.
            If rstList.RecordCount > 0 Then
                rstList.MoveFirst()
                myComboBox.Items.Clear()
                ReDim arrSOURCEMASTER(rstList.RecordCount)
                ' The Short counter limits the loop to 32767. Any exception here, including an
                ' overflow, goes to the Catch, which leaves the Recordset unclosed.
                For i As Short = 0 To rstList.RecordCount - 1
                    arrSOURCEMASTER(i).SYSID = rstList.Fields("SYSID").Value
                    arrSOURCEMASTER(i).SOURCENAME = rstList.Fields("SOURCENAME").Value
                    myComboBox.Items.Add(rstList.Fields("SOURCENAME").Value)
                    rstList.MoveNext()
                Next
            End If
            rstList.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Populating Source Master.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' The detail list depends on the chosen master. Its query filters SOURCEPARENT by the master's
    ''' SYSID, taken from arrSOURCEMASTER at the master combo's index. If no master is selected,
    ''' nothing happens and the detail combo keeps whatever it held.
    ''' </summary>
    Private Sub PopSourceDetail(ByVal myComboBox As ComboBox)
        If cboxSourceMaster.SelectedIndex >= 0 Then
            Try
                Dim rstList As New ADODB.Recordset
                Dim sSQL As String
                sSQL = "SELECT * FROM s3MARKETLEADS WHERE SOURCEPARENT=" & arrSOURCEMASTER(cboxSourceMaster.SelectedIndex).SYSID.ToString & " ORDER BY SOURCENAME ASC"
                rstList.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                If rstList.RecordCount > 0 Then
                    rstList.MoveFirst()
                    myComboBox.Items.Clear()
                    ReDim arrSOURCEDETAIL(rstList.RecordCount)
                    For i As Short = 0 To rstList.RecordCount - 1
                        arrSOURCEDETAIL(i).SYSID = rstList.Fields("SYSID").Value
                        arrSOURCEDETAIL(i).SOURCENAME = rstList.Fields("SOURCENAME").Value
                        myComboBox.Items.Add(rstList.Fields("SOURCENAME").Value)
                        rstList.MoveNext()
                    Next
                Else
                    ' Clears items left over from a previously chosen master, though
                    ' arrSOURCEDETAIL keeps its old entries.
                    myComboBox.Items.Clear()
                End If
                rstList.Close()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Populating Source Detail.", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads all order types with no ORDER BY, so the item order is whatever the provider returns.
    ''' The combo shows lDESC, and arrORDTYPES holds the SYSIDs that btnAddDisc_Click reads.
    ''' </summary>
    Private Sub PopOrdType(ByVal myCombobox As ComboBox)
        Try
            Dim rstList As New ADODB.Recordset
            Dim sSQL As String
            sSQL = "SELECT * FROM s3ORDERTYPELEVEL2"
            rstList.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If rstList.RecordCount > 0 Then
                rstList.MoveFirst()
                myCombobox.Items.Clear()
                ReDim arrORDTYPES(rstList.RecordCount)
                For i As Short = 0 To rstList.RecordCount - 1
                    arrORDTYPES(i).SYSID = rstList.Fields("SYSID").Value
                    arrORDTYPES(i).DESC = rstList.Fields("lDESC").Value
                    myCombobox.Items.Add(rstList.Fields("lDESC").Value)
                    rstList.MoveNext()
                Next
            End If
            rstList.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Populating Order Types.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' The combo shows sTYPECODE, while the array stores sTYPEDESC, which
    ''' cboxProdType_SelectedIndexChanged displays in lblProdTypeDesc.
    ''' </summary>
    Private Sub PopProdType(ByVal myCombobox As ComboBox)
        Try
            Dim rstList As New ADODB.Recordset
            Dim sSQL As String
            sSQL = "SELECT * FROM s3STOCKTYPES"
            rstList.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If rstList.RecordCount > 0 Then
                rstList.MoveFirst()
                myCombobox.Items.Clear()
                ReDim arrPRODTYPES(rstList.RecordCount)
                For i As Short = 0 To rstList.RecordCount - 1
                    arrPRODTYPES(i).SYSID = rstList.Fields("SYSID").Value
                    arrPRODTYPES(i).DESC = rstList.Fields("sTYPEDESC").Value
                    myCombobox.Items.Add(rstList.Fields("sTYPECODE").Value)
                    rstList.MoveNext()
                Next
            End If
            rstList.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Populating Product Types.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' The list is reloaded from the table on every drop-down, so it reflects the table's contents
    ''' when the user opens it.
    ''' </summary>
    Private Sub cboxSourceMaster_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSourceMaster.DropDown
        PopSourceMaster(cboxSourceMaster)
    End Sub

    ''' <summary>
    ''' Marking each key press as handled stops typed characters, so the text can come only from the
    ''' list. The same applies to the other KeyPress handlers below.
    ''' </summary>
    Private Sub cboxSourceMaster_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxSourceMaster.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboxSourceDetail_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSourceDetail.DropDown
        PopSourceDetail(cboxSourceDetail)
    End Sub

    Private Sub cboxSourceDetail_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxSourceDetail.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The date panel is visible exactly when a time limit is ticked. btnAddDisc_Click reads the
    ''' same checkbox to decide whether to write dates.
    ''' </summary>
    Private Sub chkboxTimeLimit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxTimeLimit.CheckedChanged
        If chkboxTimeLimit.Checked = True Then
            pDiscDates.Visible = True
        Else
            pDiscDates.Visible = False
        End If
    End Sub

    Private Sub chkboxOrderType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxOrderType.CheckedChanged
        If chkboxOrderType.Checked = True Then
            pOrdTypes.Visible = True
        Else
            pOrdTypes.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Ticking a product type clears chkboxExclude. Unticking it only hides the panel.
    ''' </summary>
    Private Sub chkboxProdType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxProdType.CheckedChanged
        If chkboxProdType.Checked = True Then
            pProdTypes.Visible = True
            chkboxExclude.Checked = False
        Else
            pProdTypes.Visible = False
        End If
    End Sub

    Private Sub cboxProdType_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxProdType.DropDown
        PopProdType(cboxProdType)
    End Sub

    Private Sub cboxProdType_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxProdType.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboxProdType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxProdType.SelectedIndexChanged
        ' Uses the same index into arrPRODTYPES as the combo, so it relies on PopProdType having
        ' filled both together.
        lblProdTypeDesc.Text = arrPRODTYPES(cboxProdType.SelectedIndex).DESC
        bProdTypeChange = True
    End Sub

#End Region

    ''' <summary>
    ''' CheckForDiscErrors returns True when there is a problem, and nothing is saved in that case.
    ''' After confirmation, it builds a comma-separated value list in the same order as the twelve
    ''' names in myFields and hands both lists to SaveData.
    ''' </summary>
    Private Sub btnAddDisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDisc.Click
        Dim isError As Boolean = CheckForDiscErrors()
        If Not isError Then
            Dim aMsg As Long
            aMsg = s3GBCode.cMsgBox("Yes", "No", "Add This Discount To The Customer?", "Please Confirm", False, False)
            If aMsg = 1 Then
                Dim nDisc As Double
                Dim myFields As String
                Dim sDiscSysid As String
                Dim myTmpValues As String

                ' CDbl parses the text using the current culture, and the value is written back
                ' with InvariantCulture, so under a comma-decimal culture an entry of "12,5" is
                ' stored as 12.5.
                nDisc = CDbl(txtDisc.Text)
                myFields = ""
                myTmpValues = ""

                Dim mySysid As Long
                ' The new discount's key is kept in sDiscSysid because every exclusion row written
                ' below refers back to it.
                mySysid = s3GBCode.GetNewSeed(myDad)
                sDiscSysid = mySysid.ToString

                myTmpValues = myTmpValues & sDiscSysid & ","
                myTmpValues = myTmpValues & lblSYSID.Text & ","
                myTmpValues = myTmpValues & nDisc.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","

                ' Without a time limit, both date columns get SQL NULL, which keeps the value
                ' count matched to the twelve field names.
                If chkboxTimeLimit.Checked = True Then
                    myTmpValues = myTmpValues & "'" & Format(dtpStartDate.Value, "MM/dd/yyyy") & "',"
                    myTmpValues = myTmpValues & "'" & Format(dtpEndDate.Value, "MM/dd/yyyy") & "',"
                Else
                    myTmpValues = myTmpValues & "NULL,NULL,"
                End If

                ' Each optional filter writes NULL when unticked. When ticked, it writes the SYSID
                ' from the parallel array at the combo's selected index, and an index of -1 would
                ' throw.
                If chkboxOrderType.Checked = True Then
                    myTmpValues = myTmpValues & arrORDTYPES(cboxOrdType.SelectedIndex).SYSID.ToString & ","
                Else
                    myTmpValues = myTmpValues & "NULL,"
                End If

                If chkboxProdType.Checked = True Then
                    myTmpValues = myTmpValues & arrPRODTYPES(cboxProdType.SelectedIndex).SYSID.ToString & ","
                Else
                    myTmpValues = myTmpValues & "NULL,"
                End If

                If chkboxRange.Checked = True Then
                    myTmpValues = myTmpValues & arrRANGES(cboxRange.SelectedIndex).SYSID.ToString & ","
                Else
                    myTmpValues = myTmpValues & "NULL,"
                End If

                ' The same user and the same formatted Now fill both the "added" pair and the
                ' "last updated" pair. Str adds a leading space to the user ID.
                myTmpValues = myTmpValues & Str(myDad.UserId) & ","
                myTmpValues = myTmpValues & "'" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
                myTmpValues = myTmpValues & Str(myDad.UserId) & ","
                myTmpValues = myTmpValues & "'" & Format(Now, "MM/dd/yyyy HH:mm") & "'"

                myFields = "SYSID,cCUSTID,cDISCOUNT,cDISCOUNTSTARTDATE,cDISCOUNTENDDATE,cORDTYPE,cPRODTYPE,cRANGETYPE,cADDEDBY,cADATETIME,cLUPDBY,cLDATETIME"
                SaveData("s3CUSTOMERDISCOUNTS", myFields, myTmpValues)

                ' Writes one exclusion row for each checked item, each with its own new seed,
                ' linking the customer, the new discount and a product type. The product type is
                ' the raw text of the item's third column, inserted unquoted.
                If chkboxExclude.Checked = True Then
                    Dim kount As Short = 0
                    myFields = "SYSID,cCUSTID,cDISCSYSID,cPRODTYPE"
                    For kount = 0 To lviewProdTypes.Items.Count - 1
                        If lviewProdTypes.Items(kount).Checked = True Then
                            mySysid = s3GBCode.GetNewSeed(myDad)
                            myTmpValues = mySysid.ToString & ","
                            myTmpValues = myTmpValues & lblSYSID.Text & ","
                            myTmpValues = myTmpValues & sDiscSysid & ","
                            myTmpValues = myTmpValues & lviewProdTypes.Items(kount).SubItems(2).Text
                            SaveData("s3CUSTOMERDISCOUNTSEXCLUSIONS", myFields, myTmpValues)
                        End If
                    Next
                End If

                ' Runs only after the discount row and any exclusion rows have been passed to
                ' SaveData.
                ResetDisc()
                PopCustDiscs()
            End If
        End If
    End Sub

End Class
