' Fills the customer form's lookup combo boxes and matching arrays from database tables, finds
' customers from the list view or the find box, and saves a new customer with its address rows.
' Each Pop routine loads a lookup table into a combo and into a module array in the same order, so
' a combo's SelectedIndex later picks the matching SYSID when saving. Browsing sets myCurrentRecNo
' and the SYSID and customer-number labels, then calls UpdateDetails to show that record. btnNew
' puts the form in new mode, btnSave checks and inserts, and btnCancel restores browse mode and
' refreshes. Key handlers limit what can be typed into several boxes.
Imports ADODB

Partial Public Class frmCRMCustomers
    Inherits System.Windows.Forms.Form

#Region " Populate Customer Status"

    ''' <summary>
    ''' Loads every customer status into the combo and into arrSTATUS at the same index, so
    ''' arrSTATUS(cboxStatus.SelectedIndex).SYSID is the status written on save. The table is read
    ''' without ORDER BY, so combo order is whatever order the rows come back in.
    ''' </summary>
    Private Sub PopCustStatus(ByVal myComboxBox As System.Windows.Forms.ComboBox)
        Dim mySQL As String
        Dim myRS As New ADODB.Recordset
        Dim i As Short

        'Populate Customer Status Lookup Table.
        mySQL = "SELECT * FROM s3CUSTOMERSTATUS"
        ' A keyset cursor is used because ADO reports a real RecordCount for keyset cursors, and
        ' the loop bound and the array size both depend on it.
        myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

        ' With no rows, the combo is not cleared and arrSTATUS is not resized, so any earlier
        ' items and array contents stay as they were.
        If myRS.RecordCount > 0 Then
            myRS.MoveFirst()
            myComboxBox.Items.Clear()
            ' ReDim takes an upper bound, so the array gets RecordCount + 1 slots; rows fill slots
            ' 0 to RecordCount - 1, in step with the combo items.
            ReDim arrSTATUS(myRS.RecordCount)
            ' i is a Short, so this loop can only count up to 32767 rows.
            For i = 0 To myRS.RecordCount - 1
                arrSTATUS(i).SYSID = myRS.Fields("SYSID").Value
                arrSTATUS(i).DESC = myRS.Fields("STATUS").Value

                'Add the Status To the ComboBox
                myComboxBox.Items.Add(myRS.Fields("STATUS").Value)
                myRS.MoveNext()
            Next i
        End If
        myRS.Close()

    End Sub

#End Region

#Region " CustomerList Listview "

    ''' <summary>
    ''' Moves the form to the customer picked in the list; the first subitem holds the SYSID and the
    ''' second the customer number.
    ''' </summary>
    Private Sub lviewCustNames_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewCustNames.SelectedIndexChanged

        If lviewCustNames.SelectedItems.Count > 0 Then
            ' Cancel runs first so any new-customer entry is abandoned and the browse buttons come
            ' back; its own UpdateDetails call still uses the previous myCurrentRecNo, and the
            ' call below then shows the selected customer.
            btnCancel.PerformClick()
            myCurrentRecNo = lviewCustNames.SelectedItems(0).SubItems(0).Text
            lblSYSID.Text = lviewCustNames.SelectedItems(0).SubItems(0).Text
            lblCUSTNO.Text = lviewCustNames.SelectedItems(0).SubItems(1).Text
            UpdateDetails()
        End If

    End Sub

#End Region

#Region " Customer Find Combo Box"

    ''' <summary>
    ''' Jumps to the first customer whose chosen field starts with the typed text, refreshing the
    ''' details after every key release.
    ''' </summary>
    Private Sub txtFind_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFind.KeyUp

        If cboxFindBy.Text = "Customer Name" Then Exit Sub

        If txtFind.Text <> "" Then
            'Create Object to Find Customer
            Dim myRS As New ADODB.Recordset
            Dim myFindBy As String = ""
            Dim mySQLSTR As String
            Dim myStringToFind As String
            Dim myCheckString As String = ""
            Dim mySplitText As String()
            myStringToFind = txtFind.Text

            If cboxFindBy.Text = "Customer Name" Then
                myFindBy = "NAME"
                myCheckString = ""
            End If

            If cboxFindBy.Text = "Customer No" Then
                myFindBy = "CUSTOMERNO"
                ' For a customer number search the SYSID is also matched, so a second placeholder
                ' is added to the query.
                myCheckString = "OR SYSID LIKE ?"
            End If

            If cboxFindBy.Text = "Account No" Then
                myFindBy = "ACCOUNTNO"
                myCheckString = ""
            End If

            ' Example: Customer No and "12" gives "... WHERE CUSTOMERNO LIKE ? OR SYSID LIKE ?
            ' ORDER BY CUSTOMERNO ASC", and TOP 1 returns the row with the lowest customer number
            ' whose CUSTOMERNO or SYSID starts with 12.
            mySQLSTR = "SELECT TOP 1 * FROM s3CUSTOMER WHERE " & myFindBy & " LIKE ? " & myCheckString & " ORDER BY " & myFindBy & " ASC"
            Dim myFindCmd As New ADODB.Command
            myFindCmd.ActiveConnection = myDad.myConnection
            myFindCmd.CommandText = mySQLSTR
            ' The typed text is bound as a parameter with a trailing % so LIKE does a starts-with
            ' match.
            myFindCmd.Parameters.Append(CreateTextParameter(myFindCmd, myStringToFind & "%"))
            ' ADO binds "?" placeholders by position, so the SYSID clause needs its own copy of
            ' the same pattern, appended second.
            If myCheckString <> "" Then myFindCmd.Parameters.Append(CreateTextParameter(myFindCmd, myStringToFind & "%"))
            myRS.Open(myFindCmd, Type.Missing, CursorTypeEnum.adOpenKeyset)

            ' When nothing matches, the labels and myCurrentRecNo keep the last customer, and
            ' UpdateDetails below shows that customer again.
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                lblSYSID.Text = myRS.Fields("SYSID").Value
                lblCUSTNO.Text = myRS.Fields("CUSTOMERNO").Value
                myCurrentRecNo = lblSYSID.Text
            End If

            myRS.Close()
            UpdateDetails()
        End If

    End Sub

    ''' <summary>
    ''' Builds an input Unicode text parameter for an ADODB command; the size is held at least 1 so
    ''' an empty string still gets a positive size for the variable-length type.
    ''' </summary>
    Private Function CreateTextParameter(ByVal myCommand As ADODB.Command, ByVal myValue As String) As ADODB.Parameter
        Return myCommand.CreateParameter(String.Empty, DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, myValue.Length), myValue)
    End Function

#End Region

#Region " Customer Types Combo Box "

    ''' <summary>
    ''' The list is reloaded from the database every time it is opened, which also rebuilds
    ''' arrCUSTTYPE to match the items.
    ''' </summary>
    Private Sub cboxCustType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCustType.DropDown
        Call PopCustTypes(cboxCustType)

    End Sub

    ''' <summary>
    ''' Loads customer types sorted by description into the combo and into arrCUSTTYPE at matching
    ''' indexes, keeping SYSID, CODE and DESCRIPTION for each.
    ''' </summary>
    Private Sub PopCustTypes(ByVal myComboBox As System.Windows.Forms.ComboBox)
        Dim myRS As New ADODB.Recordset
        Dim mySQL As String
        Dim i As Short

        'Populate Customer Type Lookup Table.
        mySQL = "SELECT * " & _
        "FROM s3CUSTOMERTYPES ORDER BY DESCRIPTION ASC"

        myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

        If myComboBox.Name = "cboxCustTypeDisc" Then myComboBox.Items.Add("ALL CUSTOMER TYPES")

        If myRS.RecordCount > 0 Then
            myRS.MoveFirst()
            myComboBox.Items.Clear()
            ' As with the status array, this gives RecordCount + 1 slots, with the last one left
            ' unfilled.
            ReDim arrCUSTTYPE(myRS.RecordCount)
            For i = 0 To myRS.RecordCount - 1
                arrCUSTTYPE(i).SYSID = myRS.Fields("SYSID").Value
                arrCUSTTYPE(i).CODE = myRS.Fields("CODE").Value
                arrCUSTTYPE(i).DESCRIPTION = myRS.Fields("DESCRIPTION").Value

                'Add the Description To the ComboBox
                myComboBox.Items.Add(myRS.Fields("DESCRIPTION").Value)
                myRS.MoveNext()
            Next i
            ' The all-types entry comes after the types, so the combo's index still gives the
            ' row of arrCUSTTYPE.
            If myComboBox.Name = "cboxCustTypeDisc" Then myComboBox.Items.Add("ALL CUSTOMER TYPES")
        End If
        myRS.Close()

    End Sub

#End Region

#Region " Customer Outlets Combo Box "

    ''' <summary>
    ''' Reloads the outlet list each time it opens, so arrOUTLET always lines up with the combo
    ''' items.
    ''' </summary>
    Private Sub cboxOutlet_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxOutlet.DropDown
        Call PopOutlets(cboxOutlet)

    End Sub

    ''' <summary>
    ''' Loads sales outlets sorted by name into the combo and into arrOUTLET; save reads
    ''' arrOUTLET(cboxOutlet.SelectedIndex).SYSID, so the two must be filled in the same order.
    ''' </summary>
    Private Sub PopOutlets(ByVal myComboBox As System.Windows.Forms.ComboBox)
        Dim myRS As New ADODB.Recordset
        Dim mySQL As String
        Dim i As Short

        'Populate Sales Outlets Lookup Table.
        mySQL = "SELECT * " & _
        "FROM s3SALESOUTLETS ORDER BY NAME ASC"

        myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

        If myRS.RecordCount > 0 Then
            myRS.MoveFirst()
            myComboBox.Items.Clear()
            ' Upper bound RecordCount, as for the other lookup arrays; indexes 0 to RecordCount -
            ' 1 hold the rows.
            ReDim arrOUTLET(myRS.RecordCount)
            For i = 0 To myRS.RecordCount - 1
                arrOUTLET(i).SYSID = myRS.Fields("SYSID").Value
                arrOUTLET(i).NAME = myRS.Fields("NAME").Value

                'Add the Name To the ComboBox
                myComboBox.Items.Add(myRS.Fields("NAME").Value)
                myRS.MoveNext()
            Next i
        End If
        myRS.Close()

    End Sub

#End Region

#Region " Address Types Read-Only though Not Disabled "

    ''' <summary>
    ''' Marking each key event handled stops typing in the address-type combos while they stay
    ''' enabled; their values still change through code such as btnNew.
    ''' </summary>
    Private Sub cboxInvoice_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxInvoice.KeyDown
        e.Handled = True
    End Sub

    Private Sub cboxInvoice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxInvoice.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboxDelivery_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxDelivery.KeyDown
        e.Handled = True
    End Sub

    Private Sub cboxDelivery_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxDelivery.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboxHeadOffice_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxHeadOffice.KeyDown
        e.Handled = True
    End Sub

    Private Sub cboxHeadOffice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxHeadOffice.KeyPress
        e.Handled = True
    End Sub

#End Region

#Region " Customer Button Controls "

    ''' <summary>
    ''' Enters new-customer mode by blanking the customer panel and setting defaults, with
    ''' navigation, delete and address buttons disabled until save or cancel.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim myControl As Control

        myNewMode = True

        For Each myControl In pCustomers.Controls
            ' Only controls placed directly on pCustomers are blanked; controls inside nested
            ' containers keep their text.
            If TypeOf myControl Is ComboBox Or TypeOf myControl Is TextBox Then myControl.Text = ""
        Next
        btnUpdate.Visible = False
        btnCancel.Visible = True
        btnNext.Enabled = False
        btnPrevious.Enabled = False
        btnSave.Enabled = True
        btnDel.Enabled = False
        btnAddAddress.Enabled = False
        pAddTypes.Enabled = False
        pMoreCusts.Visible = False
        txtCustNo.ReadOnly = True
        txtCustNo.BackColor = Color.MistyRose
        ' This placeholder keeps the read-only customer number box non-empty, so it passes the
        ' empty-box check in btnSave; the real number comes from GetNewSeed on save.
        txtCustNo.Text = "AUTO GENERATED"
        txtCustName.Focus()
        lblAddedBy.Text = ""
        lblUpdateBy.Text = ""
        lblDate1.Text = ""
        lblTime1.Text = ""
        lblDate2.Text = ""
        lblTime2.Text = ""
        ' Invoice defaults to Y, so a new customer already meets save's rule that at least one
        ' address type is Y.
        cboxInvoice.Text = "Y"
        cboxDelivery.Text = "N"
        cboxHeadOffice.Text = "N"
        cboxCountryCode.Text = "UK"
        chkExcludeMail.Checked = False

    End Sub

    ''' <summary>
    ''' Leaves new mode and restores the browse buttons, then reloads the details of myCurrentRecNo;
    ''' btnSave and the list view both call it through PerformClick for that reason.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        myNewMode = False

        btnUpdate.Visible = True
        btnCancel.Visible = False
        btnNext.Enabled = True
        btnPrevious.Enabled = True
        ' pRight is re-enabled here though btnNew does not disable it.
        pRight.Enabled = True
        btnSave.Enabled = False
        btnDel.Enabled = True
        btnAddAddress.Enabled = True
        pAddTypes.Enabled = True
        pMoreCusts.Visible = True
        Call UpdateDetails()

    End Sub

    ''' <summary>
    ''' Checks the new customer's entries, then after confirmation inserts one s3CUSTOMER row and
    ''' two or three s3CUSTOMERADDRESSES rows linked to it.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim myControl As Control
        Dim myEmptyBox As Boolean = False
        Dim myAddMsg As Boolean = False
        Dim myAccountUsed As Boolean = False

        ' New mode is cleared before any check, so it is False even when the save stops on a
        ' duplicate account number or a failed check.
        myNewMode = False

        'Check to See If The Account Number Has Already Been Used.
        Dim myRS As New ADODB.Recordset
        Dim mySQL As String

        ' A blank account number skips the duplicate check, because the new customer number is
        ' used as the account number in that case.
        If txtAccNo.Text <> "" Then
            mySQL = "SELECT ACCOUNTNO FROM s3CUSTOMER WHERE ACCOUNTNO=?"
            Dim myAccCmd As New ADODB.Command
            myAccCmd.ActiveConnection = myDad.myConnection
            myAccCmd.CommandText = mySQL
            myAccCmd.Parameters.Append(CreateTextParameter(myAccCmd, txtAccNo.Text))
            myRS.Open(myAccCmd, Type.Missing, CursorTypeEnum.adOpenKeyset)
            ' The query matches the exact account number; any returned row means it is taken.
            If myRS.RecordCount > 0 Then myAccountUsed = True
            myRS.Close()
        End If

        If myAccountUsed = True Then
            s3GBCode.cMsgBoxOK("Ok", "The Account No you have entered already exists. Please enter another one.", "Error", False, False)
            txtAccNo.Focus()
            Exit Sub
        Else
            'Do Checks Before Saving.

            'Check to see if any Combo Boxes or Text Boxes are empty (Except Source Combo's, Account No, Fax & Mobile telno, Email & Web Address and Address Line5).
            For Each myControl In pCustomers.Controls
                If TypeOf myControl Is ComboBox Then
                    ' The two source combos may be empty; an empty one is saved as 0.
                    If myControl.Name <> "cboxSourceMaster" And myControl.Name <> "cboxSourceDetail" And myControl.Text = "" Then
                        myEmptyBox = True
                    End If
                End If
            Next
            For Each myControl In pCustomers.Controls
                If TypeOf myControl Is TextBox Then
                    If myControl.Name <> "txtMobile" And myControl.Name <> "txtAccNo" And myControl.Name <> "txtFaxno" And myControl.Name <> "txtEmail" And myControl.Name <> "txtWeb" And myControl.Name <> "txtAdd5" Then
                        If myControl.Text = "" Then
                            myEmptyBox = True
                        End If
                    End If
                End If
            Next

            ' At least one of the three address-type combos must be Y; these combos are only
            ' checked here and do not decide the flags written for the address rows.
            If cboxInvoice.Text = "N" And cboxDelivery.Text = "N" And cboxHeadOffice.Text = "N" Then
                myAddMsg = True
            End If

            ' When a check fails nothing is saved here; the warnings are shown after this block.
            If myEmptyBox = True Or myAddMsg = True Then
                'Don't Save, Display Warning.
            Else
                ' The insert runs only when cMsgBox returns 1; any other answer leaves the form in
                ' its current state.
                If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Save the New Customer Details?", "Confirm Save", False, False) = 1 Then
                    Dim myCMD As New System.Data.OleDb.OleDbCommand
                    Dim myParent As frmBellerophon
                    Dim mySysID, myCustomerNo, myCredCodeSYSID, mySourceDSYSID, mySourceMSYSID As Long
                    Dim myAccNo, myCustName As String

                    myParent = myDad

                    Try
                        ' An empty combo maps to 0; otherwise the selected index picks the SYSID
                        ' from the array filled in the same order as the combo.
                        If cboxSourceMaster.Text = "" Then mySourceMSYSID = 0 Else mySourceMSYSID = arrSOURCEMASTER(cboxSourceMaster.SelectedIndex).SYSID
                        If cboxSourceDetail.Text = "" Then mySourceDSYSID = 0 Else mySourceDSYSID = arrSOURCEDETAIL(cboxSourceDetail.SelectedIndex).SYSID
                        If cboxCredCode.Text = "" Then myCredCodeSYSID = 0 Else myCredCodeSYSID = arrCREDITCODE(cboxCredCode.SelectedIndex).SYSID
                        ' The SYSID and customer number each come from a separate GetNewSeed call,
                        ' and each address row takes a further one.
                        mySysID = CLng(s3GBCode.GetNewSeed(myDad).ToString)
                        myCustomerNo = CLng(s3GBCode.GetNewSeed(myDad).ToString)

                        myCustName = txtCustName.Text
                        ' Example: a blank account number with customer number 5012 stores "5012"
                        ' as the account number.
                        If txtAccNo.Text = "" Then myAccNo = myCustomerNo Else myAccNo = txtAccNo.Text

                        'INSERT INTO CUSTOMER TABLE
                        mySQL = "INSERT INTO s3CUSTOMER (SYSID,CUSTOMERNO,ACCOUNTNO,NAME,CREDITLIMIT,CREDITCODE,STATUS,TYPE,"
                        mySQL = mySQL & "SOURCEM,SOURCED,RETAILOUTLET,MANAGERCODE,COUNTRYCODE,ADDEDBY,"
                        mySQL = mySQL & "ADATETIME,LASTUPDBY,LDATETIME,EXCLUDEMAIL,FORCEROUTE) VALUES ("
                        mySQL = mySQL & mySysID.ToString & ","
                        mySQL = mySQL & myCustomerNo.ToString & ","
                        ' Account number and name are bound as parameters; OleDb fills "?" markers
                        ' by position, so they must be added in this order.
                        mySQL = mySQL & "?,?,"
                        ' Val reads the leading number from the text and Str turns it back into a
                        ' string with a leading space for a positive value; for example "1500.50"
                        ' becomes " 1500.5", and text with no leading digits gives " 0".
                        mySQL = mySQL & Str(Val(txtCreditLimit.Text)) & ","
                        mySQL = mySQL & myCredCodeSYSID.ToString & ","
                        mySQL = mySQL & arrSTATUS(cboxStatus.SelectedIndex).SYSID.ToString & ","
                        mySQL = mySQL & arrCUSTTYPE(cboxCustType.SelectedIndex).SYSID.ToString & ","
                        mySQL = mySQL & mySourceMSYSID.ToString & ","
                        mySQL = mySQL & mySourceDSYSID.ToString & ","
                        mySQL = mySQL & arrOUTLET(cboxOutlet.SelectedIndex).SYSID.ToString & ","
                        mySQL = mySQL & arrMANAGERCODE(cboxManagerCode.SelectedIndex).SYSID.ToString & ","
                        mySQL = mySQL & arrCOUNTRYCODE(cboxCountryCode.SelectedIndex).SYSID.ToString & ","
                        mySQL = mySQL & Str(myDad.UserId) & ",'"
                        ' Added and last-updated times are both set to the current time, as
                        ' month/day/year text, for a new record.
                        mySQL = mySQL & Format(Now, "MM/dd/yyyy HH:mm") & "',"
                        mySQL = mySQL & Str(myDad.UserId) & ",'"
                        ' The check boxes are stored as the text 'True' or 'False'.
                        mySQL = mySQL & Format(Now, "MM/dd/yyyy HH:mm") & "','" & chkExcludeMail.Checked.ToString & "','" & cbForce.Checked.ToString & "')"

                        myCMD.CommandText = mySQL
                        myCMD.Connection = myParent.myOleConnection
                        ' myCMD is reused for every insert, so its parameters are cleared before
                        ' each command.
                        myCMD.Parameters.Clear()
                        myCMD.Parameters.AddWithValue("@ACCOUNTNO", myAccNo)
                        myCMD.Parameters.AddWithValue("@NAME", myCustName)

                        myCMD.ExecuteScalar()

                        'INSERT INTO CUSTOMERADDRESS TABLE.
                        Dim myAdd1, myAdd2, myAdd3, myAdd4, myAdd5, myPostCode As String
                        Dim myEmail, myContactFore, myContactSur, myTitle As String
                        Dim myInv, myDel, myHO, myWeb As String
                        Dim myAddType As Short
                        Dim myCounter As Short

                        myAdd1 = txtAdd1.Text
                        myAdd2 = txtAdd2.Text
                        myAdd3 = txtAdd3.Text
                        myAdd4 = txtAdd4.Text
                        myAdd5 = txtAdd5.Text
                        myPostCode = txtPostCode.Text
                        myEmail = txtEmail.Text
                        myWeb = txtWeb.Text
                        myContactFore = txtContactF.Text
                        myContactSur = txtContactS.Text
                        myTitle = cboxTitle.Text
                        myInv = ""
                        myDel = ""
                        myHO = ""
                        myAddType = 0
                        ' End users get two address rows and other customer types get three; every
                        ' row copies the same address and contact details.
                        If cboxCustType.Text = "End User" Then
                            myAddType = 2
                        Else
                            myAddType = 3
                        End If
                        'WORK OUT ADDRESS TYPES
                        For myCounter = 1 To myAddType 'Loops Around to Insert 2 or 3 Addresses for the New Customer.
                            If cboxCustType.Text = "End User" Then
                                If myCounter = 1 Then
                                    myInv = "Y"
                                    myDel = "N"
                                    myHO = "N"
                                End If
                                If myCounter = 2 Then
                                    myInv = "N"
                                    myDel = "Y"
                                    myHO = "N"
                                End If
                            Else
                                If myCounter = 1 Then
                                    myInv = "Y"
                                    myDel = "N"
                                    myHO = "N"
                                End If
                                If myCounter = 2 Then
                                    myInv = "N"
                                    myDel = "N"
                                    myHO = "Y"
                                End If
                                If myCounter = 3 Then
                                    myInv = "N"
                                    myDel = "Y"
                                    myHO = "N"
                                End If
                            End If

                            Dim myCustomerAddID As Long
                            ' Each address row gets its own SYSID, while CUSTOMERID below links it
                            ' to the new customer's SYSID.
                            myCustomerAddID = CLng(s3GBCode.GetNewSeed(myDad).ToString)

                            mySQL = "INSERT INTO s3CUSTOMERADDRESSES (SYSID,CUSTOMERID,ADDRESS1,ADDRESS2,ADDRESS3,ADDRESS4,ADDRESS5,"
                            mySQL = mySQL & "POSTCODE,TELNO,FAX,MOBILE,EMAIL,WEBSITE,INVOICE,DELIVERY,HEADOFFICE,"
                            mySQL = mySQL & "CONTACTFORENAME,CONTACTSURNAME,CONTACTTITLE)"

                            mySQL = mySQL & " VALUES ("
                            mySQL = mySQL & myCustomerAddID.ToString & ","
                            mySQL = mySQL & mySysID.ToString & ","
                            ' Eleven markers cover ADDRESS1 through WEBSITE and the three after
                            ' the flags cover the contact fields; the fourteen parameters below
                            ' are added in that same order.
                            mySQL = mySQL & "?,?,?,?,?,?,?,?,?,?,?,'"
                            mySQL = mySQL & myInv & "','"
                            mySQL = mySQL & myDel & "','"
                            mySQL = mySQL & myHO & "',"
                            mySQL = mySQL & "?,?,?)"

                            myCMD.CommandText = mySQL
                            myCMD.Connection = myParent.myOleConnection
                            myCMD.Parameters.Clear()
                            myCMD.Parameters.AddWithValue("@ADDRESS1", myAdd1)
                            myCMD.Parameters.AddWithValue("@ADDRESS2", myAdd2)
                            myCMD.Parameters.AddWithValue("@ADDRESS3", myAdd3)
                            myCMD.Parameters.AddWithValue("@ADDRESS4", myAdd4)
                            myCMD.Parameters.AddWithValue("@ADDRESS5", myAdd5)
                            myCMD.Parameters.AddWithValue("@POSTCODE", myPostCode)
                            myCMD.Parameters.AddWithValue("@TELNO", txtTelno.Text)
                            myCMD.Parameters.AddWithValue("@FAX", txtFaxno.Text)
                            myCMD.Parameters.AddWithValue("@MOBILE", txtMobile.Text)
                            myCMD.Parameters.AddWithValue("@EMAIL", myEmail)
                            myCMD.Parameters.AddWithValue("@WEBSITE", myWeb)
                            myCMD.Parameters.AddWithValue("@CONTACTFORENAME", myContactFore)
                            myCMD.Parameters.AddWithValue("@CONTACTSURNAME", myContactSur)
                            myCMD.Parameters.AddWithValue("@CONTACTTITLE", myTitle)

                            myCMD.ExecuteScalar()
                        Next

                        ' The labels and myCurrentRecNo are set to the new customer, so the cancel
                        ' click below shows the record just saved.
                        s3GBCode.cMsgBoxOK("Ok", "New Customer Details Saved.", "Save Complete", False, False)
                        lblSYSID.Text = mySysID.ToString
                        lblCUSTNO.Text = myCustomerNo.ToString
                        myCurrentRecNo = lblSYSID.Text
                    Catch ex As Exception
                        ' Any failure in the inserts or array lookups lands here with a general
                        ' message.
                        s3GBCode.cMsgBoxOK("Ok", "Error Saving New Customer Details.", "Error", False, False)
                    End Try
                    ' Whether the save worked or failed, this returns the form to browse mode and
                    ' refreshes the details.
                    btnCancel.PerformClick()
                End If

            End If

            'Display Any Messages.
            If myEmptyBox = True Then s3GBCode.cMsgBoxOK("Ok", "Not all the box's have been filled in. Please check and Re-Save.", "Error", False, False)
            ' These messages show only when a check failed; after a save both flags are still
            ' False.
            If myAddMsg = True Then s3GBCode.cMsgBoxOK("Ok", "Either Invoice, Delivery or HeadOffice Address Types Must Be Set to 'Y'. Please check and Re-Save.", "Error", False, False)

        End If

    End Sub

#End Region

#Region " Customer NUMERIC KEY PRESS ONLY - Telno, Faxno, Mobile No, Credit Limit and Cust No. "

    ''' <summary>
    ''' Allows digits and backspace (character code 8) only; every other key is swallowed.
    ''' </summary>
    Private Sub txtCustNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustNo.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If Asc(e.KeyChar).ToString <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Allows digits, backspace and one decimal point; a second point is blocked.
    ''' </summary>
    Private Sub txtCreditLimit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCreditLimit.KeyPress
        Dim myCharCount As Integer
        If Not Char.IsNumber(e.KeyChar) Then
            If Asc(e.KeyChar).ToString <> 8 And Asc(e.KeyChar).ToString <> 46 Then
                e.Handled = True
            ElseIf Asc(e.KeyChar).ToString = 46 Then
                ' InStr gives the 1-based position of an existing point, or 0 if none; for "12.5"
                ' it returns 3, so another point is refused.
                myCharCount = InStr(1, txtCreditLimit.Text, ".")
                If myCharCount > 0 Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Phone numbers accept digits, backspace and space (code 32), so numbers can be typed in
    ''' groups.
    ''' </summary>
    Private Sub txtTelno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelno.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If Asc(e.KeyChar).ToString <> 8 And Asc(e.KeyChar).ToString <> 32 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtFaxno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxno.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If Asc(e.KeyChar).ToString <> 8 And Asc(e.KeyChar).ToString <> 32 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtMobile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMobile.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If Asc(e.KeyChar).ToString <> 8 And Asc(e.KeyChar).ToString <> 32 Then
                e.Handled = True
            End If
        End If
    End Sub

#End Region

#Region " Title's Combo Box "

    ''' <summary>
    ''' Reloads the title list each time it is opened.
    ''' </summary>
    Private Sub cboxTitle_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxTitle.DropDown
        Call PopTitles(cboxTitle)

    End Sub

    ''' <summary>
    ''' Fills the title combo from s3TITLES; the titles are saved as text, so no parallel array is
    ''' kept.
    ''' </summary>
    Private Sub PopTitles(ByVal myComboBox As System.Windows.Forms.ComboBox)
        Dim mySQL As String
        Dim myRS As New ADODB.Recordset
        Dim i As Short

        Try
            mySQL = "SELECT TITLE FROM s3TITLES"
            myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

            ' With no rows, the existing items are left in place.
            If myRS.RecordCount > 0 Then
                myComboBox.Items.Clear()
                myRS.MoveFirst()
                For i = 1 To myRS.RecordCount
                    myComboBox.Items.Add(myRS.Fields("TITLE").Value)
                    myRS.MoveNext()
                Next i
            End If
            myRS.Close()

        Catch ex As Exception
            ' A failure to open or read the table is reported but does not stop the form; the
            ' combo keeps whatever items it had.
            s3GBCode.cMsgBoxOK("Ok", "Error Populating Titles.", "Error", False, False)
        End Try

    End Sub

#End Region

End Class
