' Fills the customer-type, outlet and title combos from the database, filters keystrokes in
' several boxes, and runs the new-customer flow. New clears the panel and locks navigation. Save
' validates the panel, inserts one s3CUSTOMER row and two or three s3CUSTOMERADDRESSES rows, then
' clicks Cancel, which restores browse mode and reloads through UpdateDetails. Lookup arrays such
' as arrCUSTTYPE and arrOUTLET hold each SYSID at the same index as its combo item, and Save reads
' them through SelectedIndex, so the combos must be filled before saving. txtFind_KeyUp jumps to
' the first customer matching the typed prefix.
Option Strict Off
Option Explicit On 

Imports ADODB
Imports System.Math
Imports System.Data.OleDb

Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

#Region " ### COMBO BOXES ### "
    ''' <summary>
    ''' Reloads the type list and arrCUSTTYPE together, so index x in the combo and arrCUSTTYPE(x)
    ''' always describe the same row.
    ''' </summary>
    Private Sub PopCustTypes(ByVal myComboBox As ComboBox)
        Dim myCUSTTYPEREC As New ADODB.Recordset
        Dim myQuery As String = "SELECT * FROM s3CUSTOMERTYPES ORDER BY DESCRIPTION ASC"

        ' The fill below depends on RecordCount giving the real row count. Any value of 0 or less
        ' skips it, and the combo keeps whatever items it had.
        myCUSTTYPEREC.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenDynamic)

        If myCUSTTYPEREC.RecordCount > 0 Then
            myCUSTTYPEREC.MoveFirst()
            myComboBox.Items.Clear()

            ' ReDim gives RecordCount + 1 slots. For example, 4 types fill indexes 0 to 3, and
            ' "ALL CUSTOMER TYPES" lands at combo index 4, which matches the spare slot
            ' arrCUSTTYPE(4) left at its default.
            ReDim arrCUSTTYPE(myCUSTTYPEREC.RecordCount)
            ' x is a Short, so more than 32,767 rows overflow the counter, and nothing here
            ' catches that.
            Dim x As Short
            For x = 0 To (myCUSTTYPEREC.RecordCount - 1)
                arrCUSTTYPE(x).SYSID = myCUSTTYPEREC.Fields("SYSID").Value
                arrCUSTTYPE(x).CODE = myCUSTTYPEREC.Fields("CODE").Value
                arrCUSTTYPE(x).DESCRIPTION = myCUSTTYPEREC.Fields("DESCRIPTION").Value
                myComboBox.Items.Add(myCUSTTYPEREC.Fields("DESCRIPTION").Value)

                myCUSTTYPEREC.MoveNext()
            Next
            ' Added last, so each type keeps the index of its arrCUSTTYPE entry.
            If myComboBox.Name = "cboxCustTypeDisc" Then myComboBox.Items.Add("ALL CUSTOMER TYPES")
        End If

        myCUSTTYPEREC.Close()
    End Sub

    ''' <summary>
    ''' Same pattern as PopCustTypes: combo index x matches arrOUTLET(x), which Save reads through
    ''' cboxOutlet.SelectedIndex.
    ''' </summary>
    Private Sub PopOutlets(ByVal myComboBox As ComboBox)
        Dim myOUTLETREC As New ADODB.Recordset
        Dim myQuery As String = "SELECT * FROM s3SALESOUTLETS ORDER BY NAME ASC"

        myOUTLETREC.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenDynamic)

        ' An empty s3SALESOUTLETS table leaves the old items and array untouched.
        If myOUTLETREC.RecordCount > 0 Then
            myOUTLETREC.MoveFirst()
            myComboBox.Items.Clear()

            ReDim arrOUTLET(myOUTLETREC.RecordCount)
            Dim x As Short
            For x = 0 To (myOUTLETREC.RecordCount - 1)
                arrOUTLET(x).SYSID = myOUTLETREC.Fields("SYSID").Value
                arrOUTLET(x).NAME = myOUTLETREC.Fields("NAME").Value
                myComboBox.Items.Add(myOUTLETREC.Fields("NAME").Value)

                myOUTLETREC.MoveNext()
            Next
        End If

        myOUTLETREC.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Both key events are swallowed on the address-type boxes so their Y/N value comes from the
    ''' list, not from typing.
    ''' </summary>
    Private Sub cboxInvoice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxInvoice.KeyDown
        e.Handled = True
    End Sub

    Private Sub cboxInvoice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxInvoice.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboxDelivery_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxDelivery.KeyDown
        e.Handled = True
    End Sub

    Private Sub cboxDelivery_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxDelivery.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Switches the panel into new-record mode by setting myNewMode, which btnCancel_Click and
    ''' btnSave_Click clear again.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        myNewMode = True

        Dim myControl As Control
        ' Only ComboBox and TextBox controls that sit directly in pCustomers are cleared. Controls
        ' nested in child panels keep their text.
        For Each myControl In pCustomers.Controls
            If TypeOf myControl Is ComboBox Or TypeOf myControl Is TextBox Then
                myControl.Text = ""
            End If
        Next

        btnUpdate.Visible = False
        btnCancel.Visible = True

        btnNext.Enabled = False
        btnPrevious.Enabled = False

        btnSave.Enabled = True
        btnDel.Enabled = False

        ' No customer SYSID exists yet, so adding an extra address (which reads lblSYSID) and the
        ' address-type panel are disabled until the record is saved.
        btnAddAddress.Enabled = False

        pAddTypes.Enabled = False
        pMoreCusts.Visible = False

        ' The placeholder text is not empty, so it passes Save's empty-box check. Save generates
        ' the number itself and never reads this box.
        txtCustNo.ReadOnly = True
        txtCustNo.BackColor = Color.MistyRose
        txtCustNo.Text = "AUTO GENERATED"

        txtCustName.Focus()

        lblAddedBy.Text = ""
        lblUpdateBy.Text = ""
        lblDate1.Text = ""
        lblTime1.Text = ""
        lblDate2.Text = ""
        lblTime2.Text = ""

        ' Defaulting Invoice to Y means the "no address type set" check in Save passes unless the
        ' user changes all three boxes to N.
        cboxInvoice.Text = "Y"
        cboxDelivery.Text = "N"
        cboxHeadOffice.Text = "N"
        cboxCountryCode.Text = "UK"

        chkExcludeMail.Checked = False
    End Sub

    ''' <summary>
    ''' Restores browse mode. Save also ends by clicking this button, so a successful save finishes
    ''' with the reload done by UpdateDetails.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        myNewMode = False

        btnUpdate.Visible = True
        btnCancel.Visible = False

        btnNext.Enabled = True
        btnPrevious.Enabled = True
        ' pRight is re-enabled here even though New does not disable it.
        pRight.Enabled = True

        btnSave.Enabled = False
        btnDel.Enabled = True

        btnAddAddress.Enabled = True

        pAddTypes.Enabled = True
        pMoreCusts.Visible = True

        UpdateDetails()
    End Sub

    ''' <summary>
    ''' Runs its checks in order: duplicate account number, empty boxes, address types, then
    ''' confirmation. Each insert happens only if all checks pass.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        myNewMode = False

        Dim myFoundError As Boolean = False
        Dim myNoADDTypesSet As Boolean = False

        Dim myACCFound As Boolean = False
        Dim myACCREC As New ADODB.Recordset

        ' An empty account number skips the check, because Save later uses the generated customer
        ' number instead. Quotes are doubled so a value such as O'Neil matches literally.
        If txtAccNo.Text <> "" Then
            Dim myQuery As String = "SELECT ACCOUNTNO FROM s3CUSTOMER WHERE ACCOUNTNO='" & Replace(txtAccNo.Text, "'", "''") & "'"
            myACCREC.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenDynamic)

            If myACCREC.RecordCount > 0 Then
                myACCFound = True
            End If

            myACCREC.Close()
        End If

        If myACCFound Then
            cMsgBoxOK("Ok", "The Account No you have entered already exists. Please enter another one.", "Error", False, False)
            txtAccNo.Focus()
            Exit Sub
        End If

        ' The two loops only set flags. The matching error messages are shown at the end of the
        ' method, so both can appear together.
        Dim myControl As Control

        'CHECK FOR ANY EMPTYS ###
        For Each myControl In pCustomers.Controls
            If TypeOf myControl Is ComboBox Then
                ' The two source combos are optional. Every other combo in the panel must have
                ' text.
                If myControl.Name <> "cboxSourceMaster" And myControl.Name <> "cboxSourceDetail" Then
                    If myControl.Text = "" Then myFoundError = True
                End If
            End If
        Next

        For Each myControl In pCustomers.Controls
            If TypeOf myControl Is TextBox Then
                If myControl.Name <> "txtMobile" And myControl.Name <> "txtAccNo" And myControl.Name <> "txtFaxno" And myControl.Name <> "txtEmail" And myControl.Name <> "txtWeb" And myControl.Name <> "txtAdd5" Then
                    If myControl.Text = "" Then myFoundError = True
                End If
            End If
        Next

        ' At least one box must be Y. The rows inserted below use fixed flags, not these boxes.
        If cboxInvoice.Text = "N" And cboxDelivery.Text = "N" And cboxHeadOffice.Text = "N" Then myNoADDTypesSet = True

        If myFoundError Or myNoADDTypesSet Then

        Else
            ' A return of 1 is taken as Yes, as in the other confirmation prompts.
            If cMsgBox("Yes", "No", "Are you sure you want to Save the New Customer Details?", "Confirm Save", False, False) = 1 Then

                Dim mySaveCMD As New OleDbCommand
                Dim myB As frmBellerophon = myDad

                Dim myCustName As String
                Dim myCustAccNo As String

                Dim mySourceMSYSID As Long
                Dim mySourceDSYSID As Long
                Dim myCredCodeSYSID As Long
                Dim myCustSYSID As Long
                Dim myCustNo As Long
                Dim myAddSYSID As Long

                Dim myAdd1 As String
                Dim myAdd2 As String
                Dim myAdd3 As String
                Dim myAdd4 As String
                Dim myAdd5 As String
                Dim myCustPostCode As String
                Dim myCustEmail As String
                Dim myCustWeb As String
                Dim myCustTitle As String
                Dim myCustContactF As String
                Dim myCustContactS As String

                Dim myInvoice As String
                Dim myDelivery As String
                Dim myHead As String

                Dim SQL As String

                Try
                    ' An empty optional combo is stored as SYSID 0. Otherwise its SelectedIndex
                    ' picks the SYSID from the matching lookup array. A value shown without a list
                    ' selection gives index -1, which throws and ends in the error box.
                    If cboxSourceMaster.Text = "" Then
                        mySourceMSYSID = 0
                    Else
                        mySourceMSYSID = arrSOURCEMASTER(cboxSourceMaster.SelectedIndex).SYSID
                    End If

                    If cboxSourceDetail.Text = "" Then
                        mySourceDSYSID = 0
                    Else
                        mySourceDSYSID = arrSOURCEDETAIL(cboxSourceDetail.SelectedIndex).SYSID
                    End If

                    If cboxCredCode.Text = "" Then
                        myCredCodeSYSID = 0
                    Else
                        myCredCodeSYSID = arrCREDITCODE(cboxCredCode.SelectedIndex).SYSID
                    End If

                    ' Two separate seeds are drawn, so the customer's SYSID and its customer
                    ' number are different values.
                    myCustSYSID = s3GBCode.GetNewSeed(myDad).ToString
                    myCustNo = s3GBCode.GetNewSeed(myDad).ToString
                    myCustName = s3GBCode.CheckString(txtCustName.Text)

                    ' With no account number entered, the account number becomes the customer
                    ' number as text, e.g. "1045".
                    If txtAccNo.Text = "" Then
                        myCustAccNo = myCustNo
                    Else
                        myCustAccNo = s3GBCode.CheckString(txtAccNo.Text)
                    End If

                    'MAIN CUSTOMER SAVE 
                    SQL = "INSERT INTO s3CUSTOMER (" & _
                            "SYSID,CUSTOMERNO,ACCOUNTNO,NAME,CREDITLIMIT,CREDITCODE,STATUS,TYPE," & _
                            "SOURCEM,SOURCED,RETAILOUTLET,MANAGERCODE,COUNTRYCODE,ADDEDBY," & _
                            "ADATETIME,LASTUPDBY,LDATETIME,EXCLUDEMAIL,FORCEROUTE" & _
                            ") VALUES (" & _
                            myCustSYSID.ToString & "," & myCustNo.ToString & ",'" & myCustAccNo & "','" & _
                            myCustName & "'," & _
                            Str(Val(txtCreditLimit.Text)) & "," & _
                            myCredCodeSYSID.ToString & "," & _
                            arrSTATUS(cboxStatus.SelectedIndex).SYSID.ToString & "," & _
                            arrCUSTTYPE(cboxCustType.SelectedIndex).SYSID.ToString & "," & _
                            mySourceMSYSID.ToString & "," & _
                            mySourceDSYSID.ToString & "," & _
                            arrOUTLET(cboxOutlet.SelectedIndex).SYSID.ToString & "," & _
                            arrMANAGERCODE(cboxManagerCode.SelectedIndex).SYSID.ToString & "," & _
                            arrCOUNTRYCODE(cboxCountryCode.SelectedIndex).SYSID.ToString & "," & _
                            Str(myDad.UserId) & ",'" & _
                            Format(Now, "MM/dd/yyyy HH:mm") & "'," & _
                            Str(myDad.UserId) & ",'" & _
                            Format(Now, "MM/dd/yyyy HH:mm") & "','" & _
                            chkExcludeMail.Checked.ToString & "','" & _
                            cbForce.Checked.ToString & "')"

                    ' The insert text is built by concatenation. Text fields pass through
                    ' CheckString, lookups go in as SYSIDs, and the credit limit goes through
                    ' Str(Val(...)): "1500.5" becomes " 1500.5", and an empty box becomes 0. Both
                    ' timestamps use the MM/dd/yyyy HH:mm format. The two checkboxes are written
                    ' as the text 'True' or 'False'.
                    mySaveCMD.CommandText = SQL
                    mySaveCMD.Connection = myB.myOleConnection
                    ' The command does not open the connection, so myOleConnection must already be
                    ' open. Each insert runs on its own, so a failure in the address loop leaves
                    ' the customer row and any earlier address rows in place.
                    mySaveCMD.ExecuteScalar()

                    myAdd1 = s3GBCode.CheckString(txtAdd1.Text)
                    myAdd2 = s3GBCode.CheckString(txtAdd2.Text)
                    myAdd3 = s3GBCode.CheckString(txtAdd3.Text)
                    myAdd4 = s3GBCode.CheckString(txtAdd4.Text)
                    myAdd5 = s3GBCode.CheckString(txtAdd5.Text)
                    myCustPostCode = s3GBCode.CheckString(txtPostCode.Text)
                    myCustEmail = s3GBCode.CheckString(txtEmail.Text)
                    myCustWeb = s3GBCode.CheckString(txtWeb.Text)
                    myCustContactF = s3GBCode.CheckString(txtContactF.Text)
                    myCustContactS = s3GBCode.CheckString(txtContactS.Text)
                    myCustTitle = s3GBCode.CheckString(cboxTitle.Text)

                    myInvoice = ""
                    myDelivery = ""
                    myHead = ""

                    ' End Users get two address rows (invoice, then delivery), and every other
                    ' type gets three (invoice, head office, delivery). All the rows copy the same
                    ' address text and differ only in the Y/N flags.
                    Dim myTotalAdds As Short = 0

                    If cboxCustType.Text = "End User" Then
                        myTotalAdds = 2
                    Else
                        myTotalAdds = 3
                    End If

                    Dim x As Short
                    ' x selects which flag set the current pass writes. For a non-End User, pass 2
                    ' writes N, N, Y, a head-office address.
                    For x = 1 To myTotalAdds
                        If cboxCustType.Text = "End User" Then
                            If x = 1 Then
                                myInvoice = "Y"
                                myDelivery = "N"
                                myHead = "N"
                            End If
                            If x = 2 Then
                                myInvoice = "N"
                                myDelivery = "Y"
                                myHead = "N"
                            End If
                        Else
                            If x = 1 Then
                                myInvoice = "Y"
                                myDelivery = "N"
                                myHead = "N"
                            End If
                            If x = 2 Then
                                myInvoice = "N"
                                myDelivery = "N"
                                myHead = "Y"
                            End If
                            If x = 3 Then
                                myInvoice = "N"
                                myDelivery = "Y"
                                myHead = "N"
                            End If
                        End If

                        ' Each address row draws its own seed, so every pass inserts a distinct
                        ' SYSID.
                        myAddSYSID = s3GBCode.GetNewSeed(myDad).ToString

                        SQL = "INSERT INTO s3CUSTOMERADDRESSES (SYSID,CUSTOMERID,ADDRESS1,ADDRESS2,ADDRESS3,ADDRESS4,ADDRESS5," & _
                         "POSTCODE,TELNO,FAX,MOBILE,EMAIL,WEBSITE,INVOICE,DELIVERY,HEADOFFICE," & _
                         "CONTACTFORENAME,CONTACTSURNAME,CONTACTTITLE)" & _
                         " VALUES (" & myAddSYSID.ToString & "," & myCustSYSID.ToString & ",'" & myAdd1 & "','" & myAdd2 & "','" & _
                         myAdd3 & "','" & myAdd4 & "','" & myAdd5 & "','" & myCustPostCode & "','" & _
                         Replace(txtTelno.Text, "'", "''") & "','" & Replace(txtFaxno.Text, "'", "''") & "','" & _
                         Replace(txtMobile.Text, "'", "''") & "','" & myCustEmail & "','" & _
                         myCustWeb & "','" & _
                         myInvoice & "','" & _
                         myDelivery & "','" & _
                         myHead & "','" & _
                         myCustContactF & "','" & _
                         myCustContactS & "','" & _
                         myCustTitle & "')"

                        mySaveCMD.CommandText = SQL
                        mySaveCMD.Connection = myB.myOleConnection
                        mySaveCMD.ExecuteScalar()
                    Next

                    cMsgBoxOK("Ok", "New Customer Details Saved.", "Save Complete", False, False)
                    ' The labels and myCurrentRecNo point at the new customer before Cancel runs,
                    ' so UpdateDetails reloads the record just saved.
                    lblSYSID.Text = myCustSYSID.ToString
                    lblCUSTNO.Text = myCustNo.ToString

                    myCurrentRecNo = lblSYSID.Text

                    btnCancel.PerformClick()
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error Saving New Customer Details.", "Error", False, False)
                End Try

            End If
        End If

        ' These run whether or not the save went ahead. When validation passed, both flags are
        ' False and nothing is shown.
        If myFoundError Then
            cMsgBoxOK("Ok", "Not all the box's have been filled in. Please check and Re-Save.", "Error", False, False)
        End If

        If myNoADDTypesSet Then
            cMsgBoxOK("Ok", "Either Invoice, Delivery or HeadOffice Address Types Must Be Set to 'Y'. Please check and Re-Save.", "Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Only digits and backspace (8) get through.
    ''' </summary>
    Private Sub txtCustNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustNo.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If Asc(e.KeyChar).ToString <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Digits, backspace and one decimal point get through. For example, "250.75" is accepted, but
    ''' a second "." is dropped.
    ''' </summary>
    Private Sub txtCreditLimit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCreditLimit.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If Asc(e.KeyChar).ToString <> 8 And Asc(e.KeyChar).ToString <> 46 Then
                e.Handled = True
            Else
                If Asc(e.KeyChar).ToString = 46 Then
                    Dim CurrentDot As Integer

                    CurrentDot = InStr(1, txtCreditLimit.Text, ".")

                    If CurrentDot > 0 Then
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Digits, backspace and space (32) get through, so "01234 567890" can be typed. The fax and
    ''' mobile handlers below apply the same rule.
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

    ''' <summary>
    ''' A name search returns at once, so this handler only searches by customer number or account
    ''' number, and the "Customer Name" branch below never runs.
    ''' </summary>
    Private Sub txtFind_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFind.KeyUp
        If cboxFindBy.Text = "Customer Name" Then Exit Sub

        Dim myFindBy As String
        Dim myCustomerREC As ADODB.Recordset
        Dim mySQL As String
        Dim mySearch As String
        Dim mySearchBy As String

        ' An empty box returns before any query, so clearing the text keeps the current record.
        If txtFind.Text = "" Then Exit Sub

        myCustomerREC = New ADODB.Recordset

        myFindBy = ""
        mySearchBy = ""
        mySearch = s3GBCode.CheckString(txtFind.Text)

        If cboxFindBy.Text = "Customer Name" Then
            myFindBy = "NAME"
            mySearchBy = ""
        End If
        ' A customer-number search also matches any SYSID starting with the typed digits. For
        ' example, "12" can find customer number 1204 or a customer whose SYSID is 1287.
        If cboxFindBy.Text = "Customer No" Then
            myFindBy = "CUSTOMERNO"
            mySearchBy = "OR SYSID LIKE '" & mySearch & "%'"
        End If
        If cboxFindBy.Text = "Account No" Then
            myFindBy = "ACCOUNTNO"
            mySearchBy = ""
        End If

        ' TOP 1 with ORDER BY on the search column picks the first match in that column's sort
        ' order, as a prefix match through LIKE '...%'.
        mySQL = "SELECT TOP 1 * FROM s3CUSTOMER WHERE " & myFindBy & " LIKE '" & mySearch & "%' " & mySearchBy & " ORDER BY " & myFindBy & " ASC"
        myCustomerREC.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic)

        ' With no match, lblSYSID keeps the previous customer, so the UpdateDetails call below
        ' reloads that same record.
        If myCustomerREC.RecordCount > 0 Then
            myCustomerREC.MoveFirst()
            lblSYSID.Text = myCustomerREC.Fields("SYSID").Value
            lblCUSTNO.Text = myCustomerREC.Fields("CUSTOMERNO").Value

            myCurrentRecNo = lblSYSID.Text
        End If

        myCustomerREC.Close()

        Call UpdateDetails()
    End Sub

    ''' <summary>
    ''' Reloading on each drop-down keeps the list and arrCUSTTYPE in step with the table before a
    ''' selection is read by Save.
    ''' </summary>
    Private Sub cboxCustType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCustType.DropDown
        PopCustTypes(cboxCustType)
    End Sub

    Private Sub cboxOutlet_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxOutlet.DropDown
        PopOutlets(cboxOutlet)
    End Sub

    Private Sub cboxHeadOffice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxHeadOffice.KeyDown
        e.Handled = True
    End Sub

    Private Sub cboxHeadOffice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxHeadOffice.KeyPress
        e.Handled = True
    End Sub

#Region " ### COMBO POP ### "
    ''' <summary>
    ''' Unlike the other fillers, this one keeps no lookup array, because Save stores the title as
    ''' text. There is no ORDER BY, so the titles appear in whatever order the database returns.
    ''' </summary>
    Private Sub PopTitles(ByVal myComboBox As ComboBox)
        Dim myTITLEREC As New ADODB.Recordset
        Dim myQuery As String

        Try
            myQuery = "SELECT TITLE FROM s3TITLES"
            myTITLEREC.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenDynamic)
            ' An empty s3TITLES table leaves the earlier items in the combo.
            If myTITLEREC.RecordCount > 0 Then
                myComboBox.Items.Clear()
                myTITLEREC.MoveFirst()

                Dim x As Short
                For x = 1 To myTITLEREC.RecordCount
                    myComboBox.Items.Add(myTITLEREC.Fields("TITLE").Value)
                    myTITLEREC.MoveNext()
                Next
            End If

            myTITLEREC.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Titles.", "Error", False, False)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Refilling on each drop-down picks up titles added since the form opened.
    ''' </summary>
    Private Sub cboxTitle_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxTitle.DropDown
        PopTitles(cboxTitle)
    End Sub
End Class
