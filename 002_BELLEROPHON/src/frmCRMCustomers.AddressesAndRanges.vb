' Handles the address, range, customer-search and discount-copy parts of the customer form.
' GetNextAddress loads one s3CUSTOMERADDRESSES row into the address fields, and
' btnAddAddress_Click inserts those fields as a new delivery address with a fresh seed ID. Opening
' the range combo re-queries s3RANGES into both the combo and arrRANGES. The customer search runs
' a parameterised LIKE query into lviewCustResults, and selecting a result enables copying the
' discount structure to that customer. The copy-to-all button picks the scope and the confirmation
' text passed to CopyDiscStructure.
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math

Partial Public Class frmCRMCustomers
    Inherits System.Windows.Forms.Form
    'THIS CLASS IS FOR SEARCHING CUSTOMERS

    Private Sub GetNextAddress(ByVal mySYSID As Long)
        ' Loads the address whose SYSID is given into the form fields, and records that SYSID in
        ' lblADDSYSID.
        Dim myRecordset As New ADODB.Recordset
        Dim mySQLString As String = ""
        Try
            mySQLString = "SELECT s3CUSTOMERADDRESSES.SYSID as cADDSYSID,"
            mySQLString = mySQLString & "s3CUSTOMERADDRESSES.ADDRESS1 as cADD1, s3CUSTOMERADDRESSES.ADDRESS2 as cADD2,"
            mySQLString = mySQLString & "s3CUSTOMERADDRESSES.ADDRESS3 as cADD3, s3CUSTOMERADDRESSES.ADDRESS4 as cADD4,"
            mySQLString = mySQLString & "s3CUSTOMERADDRESSES.ADDRESS5 as cADD5, s3CUSTOMERADDRESSES.POSTCODE as cPOST,"
            mySQLString = mySQLString & "s3CUSTOMERADDRESSES.TELNO as cTEL, s3CUSTOMERADDRESSES.FAX as cFAX,"
            mySQLString = mySQLString & "s3CUSTOMERADDRESSES.MOBILE as cMOBILE,"
            mySQLString = mySQLString & "s3CUSTOMERADDRESSES.EMAIL as cEMAIL, s3CUSTOMERADDRESSES.WEBSITE as cWEB,"
            mySQLString = mySQLString & "s3CUSTOMERADDRESSES.CONTACTTITLE as cTITLE, s3CUSTOMERADDRESSES.CONTACTFORENAME as cFORENAME,"
            mySQLString = mySQLString & "s3CUSTOMERADDRESSES.CONTACTSURNAME as cSURNAME, s3CUSTOMERADDRESSES.INVOICE as cINVOICE,"
            mySQLString = mySQLString & "s3CUSTOMERADDRESSES.DELIVERY as cDEL, s3CUSTOMERADDRESSES.HEADOFFICE as cHQ "
            mySQLString = mySQLString & "FROM s3CUSTOMERADDRESSES "
            ' The key is appended from a Long, so only a number can reach this WHERE clause.
            mySQLString = mySQLString & "WHERE s3CUSTOMERADDRESSES.SYSID=" & mySYSID.ToString

            ' Fields are read without first checking for a row. If no address matches, ADO raises
            ' an error, and the Catch below shows the error message.
            myRecordset.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, CommandTypeEnum.adCmdUnspecified)

            ' Every text field goes through FixNull, but cADDSYSID is assigned directly.
            txtAdd1.Text = FixNull(myRecordset.Fields("cADD1").Value)
            txtAdd2.Text = FixNull(myRecordset.Fields("cADD2").Value)
            txtAdd3.Text = FixNull(myRecordset.Fields("cADD3").Value)
            txtAdd4.Text = FixNull(myRecordset.Fields("cADD4").Value)
            txtAdd5.Text = FixNull(myRecordset.Fields("cADD5").Value)
            txtPostCode.Text = FixNull(myRecordset.Fields("cPOST").Value)
            txtTelno.Text = FixNull(myRecordset.Fields("cTEL").Value)
            txtFaxno.Text = FixNull(myRecordset.Fields("cFAX").Value)
            txtMobile.Text = FixNull(myRecordset.Fields("cMOBILE").Value)
            txtEmail.Text = FixNull(myRecordset.Fields("cEMAIL").Value)
            txtWeb.Text = FixNull(myRecordset.Fields("cWEB").Value)
            cboxTitle.Text = FixNull(myRecordset.Fields("cTITLE").Value)
            txtContactF.Text = FixNull(myRecordset.Fields("cFORENAME").Value)
            txtContactS.Text = FixNull(myRecordset.Fields("cSURNAME").Value)
            cboxInvoice.Text = FixNull(myRecordset.Fields("cINVOICE").Value)
            cboxDelivery.Text = FixNull(myRecordset.Fields("cDEL").Value)
            cboxHeadOffice.Text = FixNull(myRecordset.Fields("cHQ").Value)
            lblADDSYSID.Text = myRecordset.Fields("cADDSYSID").Value

            myRecordset.Close()


        Catch ex As Exception
            ' The recordset is closed only if it is still open, so the same handler covers
            ' failures both before and after Open.
            If myRecordset.State = ObjectStateEnum.adStateOpen Then myRecordset.Close()
            cMsgBoxOK("Ok", "Error Retrieving the Other Customer Address.", "Error", False, False)
        End Try


    End Sub

    Private Sub cboxInvoice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxInvoice.SelectedIndexChanged

    End Sub

    Private Sub cboxDelivery_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxDelivery.SelectedIndexChanged

    End Sub

    Private Sub cboxHeadOffice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxHeadOffice.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Inserts the form's address fields as a new address for the customer in lblSYSID, then makes
    ''' it the current address.
    ''' </summary>
    Private Sub btnAddAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAddress.Click
        Dim mySQLString As String
        Dim myAdd1, myAdd2, myAdd3, myAdd4, myAdd5 As String
        Dim myErrAT As Boolean
        Dim mySysID As Long
        Dim myOleDBcommand As New OleDb.OleDbCommand
        Dim myMail, myWeb As String
        Dim fFORENAME, fSURNAME As String
        Dim myNEWADDID As Boolean
        Dim myftitle As String
        Dim myPCODE As String
        Dim cForm As frmBellerophon
        cForm = Me.myDad
        myErrAT = False
        myNEWADDID = False
        Dim Save As Boolean = False
        Dim LedgerAccount As Boolean
        Dim copyID As Long

        If myErrAT = True Then
            cMsgBoxOK("Ok", "Either one of the Address Type Boxes is not set to 'Y' or more than one of the Boxes is set to 'Y'", "Error", False, False)
        Else
            'ask if ok
            If cMsgBox("Yes", "No", "Add this Address to the Customer?", "Confirm Address Save", False, False) = 1 Then
                Try
                    ' Text fields go through CheckString, while the phone, fax and mobile values
                    ' below instead double their single quotes with Replace, e.g. "O'Neil" becomes
                    ' "O''Neil".
                    myAdd1 = CheckString(txtAdd1.Text)
                    myAdd2 = CheckString(txtAdd2.Text)
                    myAdd3 = CheckString(txtAdd3.Text)
                    myAdd4 = CheckString(txtAdd4.Text)
                    myAdd5 = CheckString(txtAdd5.Text)
                    myPCODE = CheckString(txtPostCode.Text)
                    myMail = CheckString(txtEmail.Text)
                    myWeb = CheckString(txtWeb.Text)
                    fFORENAME = CheckString(txtContactF.Text)
                    fSURNAME = CheckString(txtContactS.Text)
                    myftitle = CheckString(cboxTitle.Text)
                    ' The new SYSID comes from GetNewSeed and is converted to Long before it is
                    ' put into the INSERT.
                    copyID = GetNewSeed(myDad)
                    mySysID = CLng(copyID.ToString)
                    mySQLString = "INSERT INTO s3CUSTOMERADDRESSES (SYSID,CUSTOMERID,ADDRESS1,ADDRESS2,ADDRESS3,ADDRESS4,ADDRESS5,"
                    mySQLString = mySQLString & "POSTCODE,TELNO,FAX,MOBILE,EMAIL,WEBSITE,INVOICE,DELIVERY,HEADOFFICE,"
                    mySQLString = mySQLString & "CONTACTFORENAME,CONTACTSURNAME,CONTACTTITLE)"
                    mySQLString = mySQLString & " VALUES (" & mySysID.ToString & ",'"
                    ' CUSTOMERID is written as a quoted string taken from lblSYSID.
                    mySQLString = mySQLString & Me.lblSYSID.Text & "','"
                    mySQLString = mySQLString & myAdd1 & "','"
                    mySQLString = mySQLString & myAdd2 & "','"
                    mySQLString = mySQLString & myAdd3 & "','"
                    mySQLString = mySQLString & myAdd4 & "','"
                    mySQLString = mySQLString & myAdd5 & "','"
                    mySQLString = mySQLString & myPCODE & "','"
                    mySQLString = mySQLString & Replace(txtTelno.Text, "'", "''") & "','"
                    mySQLString = mySQLString & Replace(txtFaxno.Text, "'", "''") & "','"
                    mySQLString = mySQLString & Replace(txtMobile.Text, "'", "''") & "','"
                    mySQLString = mySQLString & myMail & "','"
                    ' Every new address is stored with INVOICE 'N', DELIVERY 'Y' and HEADOFFICE
                    ' 'N', whatever the three combos show, which matches the "Delivery Address
                    ' Saved" message.
                    mySQLString = mySQLString & myWeb & "','N','Y','N',"
                    mySQLString = mySQLString & "'" & fFORENAME & "','"
                    mySQLString = mySQLString & fSURNAME & "','"
                    mySQLString = mySQLString & myftitle & "')"
                    myOleDBcommand.CommandText = mySQLString
                    myOleDBcommand.Connection = cForm.myOleConnection
                    myOleDBcommand.ExecuteScalar()
                    cMsgBoxOK("Ok", "New Customer Delivery Address Saved.", "Save Complete", False, False)
                    ' The new ID is put in lblADDSYSID before UpdateDetails runs, so the form now
                    ' refers to the saved address.
                    Me.lblADDSYSID.Text = mySysID
                    UpdateDetails()
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error Saving New Customer Address.", "Error", False, False)
                End Try
            End If 'End of save answer
        End If

    End Sub

    ''' <summary>
    ''' Lets through digits, backspace (8) and a single decimal point (46); everything else is
    ''' swallowed. Typing "." into "12.5" is rejected because InStr finds the existing point at
    ''' position 3, and typing "a" is rejected at once.
    ''' </summary>
    Private Sub txtDisc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc.KeyPress
        Dim pos As Integer
        Dim check As Boolean
        'If the character is not a number
        If Char.IsNumber(e.KeyChar) = False Then
            'If the character is not a cursor back
            check = Asc(e.KeyChar).ToString <> 8
            'Or if the character is not a decimal point (ASCII 46)
            If check And Asc(e.KeyChar).ToString <> 46 Then
                e.Handled = True 'The script is not run
            'Else if the character is a decimal point
            ElseIf Asc(e.KeyChar).ToString = 46 Then
                'Create an integer (count) and get the first position of the decimal place in the text
                pos = InStr(1, txtDisc.Text, ".")
                'If the decimal already exists in the text
                If pos > 0 Then
                    e.Handled = True 'The script is not run
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ranges are re-queried every time the list opens, so the list reflects the current table.
    ''' </summary>
    Private Sub cboxRange_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxRange.DropDown
        'POPULATE THE RANGES IN THE COMBO
        PopRanges(Me.cboxRange)
    End Sub

    ''' <summary>
    ''' Fills the combo and arrRANGES in the same order, so index n of the combo matches
    ''' arrRANGES(n).SYSID. ReDim with RecordCount gives indices 0 to RecordCount, and the last slot
    ''' is left unfilled.
    ''' </summary>
    Private Sub PopRanges(ByVal myComboBox As Windows.Forms.ComboBox)
        Dim i As Short
        Dim mySQLString As String
        Dim myRecRANGES As ADODB.Recordset
        Try
            myRecRANGES = New ADODB.Recordset
            mySQLString = "SELECT * FROM s3RANGES ORDER BY rRANGENAME ASC"
            myRecRANGES.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, ADODB.CommandTypeEnum.adCmdUnspecified)
            ' When the table is empty, neither the combo nor the array is cleared, so both keep
            ' their previous contents.
            If myRecRANGES.RecordCount > 0 Then
                myRecRANGES.MoveFirst()
                myComboBox.Items.Clear()
                ReDim arrRANGES(myRecRANGES.RecordCount)
                For i = 0 To (myRecRANGES.RecordCount - 1)
                    arrRANGES(i).SYSID = myRecRANGES.Fields("SYSID").Value
                    arrRANGES(i).RANGE = myRecRANGES.Fields("rRANGENAME").Value
                    myComboBox.Items.Add(myRecRANGES.Fields("rRANGENAME").Value)
                    myRecRANGES.MoveNext()
                Next
            End If
            myRecRANGES.Close()
        Catch exc As Exception
            If myRecRANGES IsNot Nothing AndAlso myRecRANGES.State = ADODB.ObjectStateEnum.adStateOpen Then myRecRANGES.Close()
            cMsgBoxOK("Ok", "Error Populating Ranges.", "Error", False, False)
        End Try
    End Sub

    Private Sub chkboxRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxRange.CheckedChanged
        If chkboxRange.Checked = True Then
            Me.pRange.Visible = True
        Else
            Me.pRange.Visible = False
        End If
    End Sub

    Private Sub cboxRange_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxRange.KeyPress
        ' Every keystroke is swallowed, so a range can only be chosen from the list, never typed.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Searches for customers whose name contains the cleaned text. It excludes the customer with
    ''' this form's own name and any 'End User' type, but keeps customers with no type through the
    ''' LEFT JOIN and the IS NULL test.
    ''' </summary>
    Private Sub btnFindCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindCust.Click
        Dim mySQLstring As String = ""
        Dim i As Integer
        Dim myRecordset As ADODB.Recordset = New ADODB.Recordset
        Dim myCUSTID As Long
        Dim msgBack As String
        Dim lvItem As ListViewItem
        Dim myCommand As New ADODB.Command
        Dim mySearch As String
        Dim myOwnName As String

        ' The copy button stays disabled until a result is selected in the list.
        btnCopyDiscToCust.Enabled = False
        msgBack = CleanString(txtCustSearch.Text)

        ' The cleaned text is written back to the box, so the user sees exactly what was searched.
        txtCustSearch.Text = msgBack

        mySQLstring = "SELECT s3CUSTOMER.SYSID, s3CUSTOMER.NAME, s3CUSTOMERTYPES.DESCRIPTION "
        mySQLstring = mySQLstring & "FROM s3CUSTOMER LEFT OUTER JOIN "
        mySQLstring = mySQLstring & "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID "
        mySQLstring = mySQLstring & "WHERE (s3CUSTOMER.NAME LIKE ? AND s3CUSTOMER.NAME<>?) "
        mySQLstring = mySQLstring & "AND (s3CUSTOMERTYPES.DESCRIPTION IS NULL OR s3CUSTOMERTYPES.DESCRIPTION <> 'End User') "
        mySQLstring = mySQLstring & "ORDER BY s3CUSTOMER.NAME ASC"

        mySearch = "%" & msgBack & "%"
        myOwnName = txtCustName.Text
        myCommand.ActiveConnection = myDad.myConnection
        myCommand.CommandText = mySQLstring
        myCommand.CommandType = CommandTypeEnum.adCmdText
        ' The parameter size is at least 1, so an empty own name still makes a valid parameter. A
        ' search for "ab" becomes "%ab%" with size 4.
        myCommand.Parameters.Append(myCommand.CreateParameter("pSEARCH", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Max(1, Len(mySearch)), mySearch))
        myCommand.Parameters.Append(myCommand.CreateParameter("pNAME", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Max(1, Len(myOwnName)), myOwnName))

        myRecordset.Open(myCommand, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If myRecordset.RecordCount > 0 Then
            lviewCustResults.Items.Clear()
            ' The loop runs RecordCount times, adding the ID as the item text and the name as a
            ' sub-item.
            For i = 1 To myRecordset.RecordCount
                myCUSTID = myRecordset.Fields("SYSID").Value
                lvItem = New ListViewItem(myCUSTID)
                lvItem.SubItems.Add(myRecordset.Fields("NAME").Value)
                Me.lviewCustResults.Items.AddRange(New ListViewItem() {lvItem})
                myRecordset.MoveNext()
            Next
        Else
            ' When nothing matches, the previous results are cleared so old rows do not remain.
            lviewCustResults.Items.Clear()
        End If
        myRecordset.Close()

    End Sub

    Private Sub txtCustSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustSearch.KeyPress
        ' Pressing Enter (13) with non-empty text runs the same search as clicking the button.
        If Asc(e.KeyChar).ToString = 13 Then
            If Me.txtCustSearch.Text <> "" Then
                Me.btnFindCust.PerformClick()
            End If
        End If


    End Sub

    Private Sub lviewCustResults_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewCustResults.SelectedIndexChanged
        If lviewCustResults.SelectedItems.Count > 0 Then
            btnCopyDiscToCust.Enabled = True
        Else
            btnCopyDiscToCust.Enabled = False
        End If
    End Sub

    Private Sub btnCopyDiscToCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyDiscToCust.Click
        ' "ONE" copies the structure to the single customer selected in lviewCustResults.
        CopyDiscStructure("ONE", "Are you sure you want to Copy this Discount Structure to the Selected Customer?")
    End Sub

    Private Sub btnCopyDiscToAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyDiscToAll.Click
        Dim myType As String = ""

        ' An empty type stops here. "ALL CUSTOMER TYPES" passes scope "ALL", and any other type
        ' passes "TYPE". The replace checkbox changes only the confirmation wording in this
        ' method, not the scope passed.
        If cboxCustTypeDisc.Text = "" Then
            cMsgBoxOK("Ok", "You must choose a Customer Type from the drop down list.", "Type Error", False, False)
        Else
            If cboxCustTypeDisc.Text = "ALL CUSTOMER TYPES" Then
                If chkboxReplace.Checked = True Then
                    CopyDiscStructure("ALL", "Are you sure you want to Replace the Discount Structure for All Customer Types?")
                Else
                    CopyDiscStructure("ALL", "Are you sure you want to Add this Discount Structure to All Customer Types?")
                End If
            Else
                If chkboxReplace.Checked = True Then
                    CopyDiscStructure("TYPE", "Are you sure you want to Replace the Discount Structure for this Customer Type?")
                Else
                    CopyDiscStructure("TYPE", "Are you sure you want to Add this Discount Structure to this Customer Type?")
                End If
            End If
        End If
    End Sub

End Class
