' Handles the address, range and customer-search parts of the customer form. Reads go through ADO
' Recordsets on myDad.myConnection, while the new-address insert uses an OleDbCommand on the main
' form's myOleConnection, so the form relies on both connections. PopRanges fills the range combo
' box and arrRANGES in step, so a combo index and an array index name the same range. The customer
' search fills lviewCustResults and enables btnCopyDiscToCust only while a result is selected. The
' copy buttons pass a mode of ONE, TYPE or ALL and a confirmation prompt to CopyDiscStructure.
Imports ADODB
Imports System.Data.OleDb
Partial Public Class frmCustomers

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads one row of s3CUSTOMERADDRESSES, chosen by its own SYSID, into the address and contact
    ''' controls, passing each text value through FixNull before display. If no row matches, reading
    ''' the fields of the empty Recordset raises an error and the Catch path shows the error message
    ''' instead.
    ''' </summary>
    Private Sub GetNextAddress(ByVal mySYSID As Long)

        Dim rsGet As New Recordset
        Dim strg As String = ""

        Try

            strg = "SELECT s3CUSTOMERADDRESSES.SYSID as cADDSYSID,"
            strg = strg & "s3CUSTOMERADDRESSES.ADDRESS1 as cADD1, s3CUSTOMERADDRESSES.ADDRESS2 as cADD2,"
            strg = strg & "s3CUSTOMERADDRESSES.ADDRESS3 as cADD3, s3CUSTOMERADDRESSES.ADDRESS4 as cADD4,"
            strg = strg & "s3CUSTOMERADDRESSES.ADDRESS5 as cADD5, s3CUSTOMERADDRESSES.POSTCODE as cPOST,"
            strg = strg & "s3CUSTOMERADDRESSES.TELNO as cTEL, s3CUSTOMERADDRESSES.FAX as cFAX,"
            strg = strg & "s3CUSTOMERADDRESSES.MOBILE as cMOBILE,"
            strg = strg & "s3CUSTOMERADDRESSES.EMAIL as cEMAIL, s3CUSTOMERADDRESSES.WEBSITE as cWEB,"
            strg = strg & "s3CUSTOMERADDRESSES.CONTACTTITLE as cTITLE, s3CUSTOMERADDRESSES.CONTACTFORENAME as cFORENAME,"
            strg = strg & "s3CUSTOMERADDRESSES.CONTACTSURNAME as cSURNAME, s3CUSTOMERADDRESSES.INVOICE as cINVOICE,"
            strg = strg & "s3CUSTOMERADDRESSES.DELIVERY as cDEL, s3CUSTOMERADDRESSES.HEADOFFICE as cHQ "
            strg = strg & "FROM s3CUSTOMERADDRESSES "
            ' mySYSID is a Long, so concatenating it puts only a number into the SQL text.
            strg = strg & "WHERE s3CUSTOMERADDRESSES.SYSID=" & mySYSID.ToString

            rsGet.Open(strg, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            txtAdd1.Text = s3GBCode.FixNull(rsGet.Fields.Item("cADD1").Value)
            txtAdd2.Text = s3GBCode.FixNull(rsGet.Fields.Item("cADD2").Value)
            txtAdd3.Text = s3GBCode.FixNull(rsGet.Fields.Item("cADD3").Value)
            txtAdd4.Text = s3GBCode.FixNull(rsGet.Fields.Item("cADD4").Value)
            txtAdd5.Text = s3GBCode.FixNull(rsGet.Fields.Item("cADD5").Value)
            txtPostCode.Text = s3GBCode.FixNull(rsGet.Fields.Item("cPOST").Value)
            txtTelno.Text = s3GBCode.FixNull(rsGet.Fields.Item("cTEL").Value)
            txtFaxno.Text = s3GBCode.FixNull(rsGet.Fields.Item("cFAX").Value)
            txtMobile.Text = s3GBCode.FixNull(rsGet.Fields.Item("cMOBILE").Value)
            txtEmail.Text = s3GBCode.FixNull(rsGet.Fields.Item("cEMAIL").Value)
            txtWeb.Text = s3GBCode.FixNull(rsGet.Fields.Item("cWEB").Value)

            cboxTitle.Text = s3GBCode.FixNull(rsGet.Fields.Item("cTITLE").Value)
            txtContactF.Text = s3GBCode.FixNull(rsGet.Fields.Item("cFORENAME").Value)
            txtContactS.Text = s3GBCode.FixNull(rsGet.Fields.Item("cSURNAME").Value)

            cboxInvoice.Text = s3GBCode.FixNull(rsGet.Fields.Item("cINVOICE").Value)
            cboxDelivery.Text = s3GBCode.FixNull(rsGet.Fields.Item("cDEL").Value)
            cboxHeadOffice.Text = s3GBCode.FixNull(rsGet.Fields.Item("cHQ").Value)
            lblADDSYSID.Text = rsGet.Fields.Item("cADDSYSID").Value

            rsGet.Close()

        Catch ex As Exception

            ' State is a bit mask, so the open bit is tested with And; closing only when open
            ' keeps Close from raising a second error inside the handler.
            If (rsGet.State And ObjectStateEnum.adStateOpen) <> 0 Then rsGet.Close()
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
    ''' Inserts the on-screen address as a new s3CUSTOMERADDRESSES row for the customer shown in
    ''' lblSYSID, after a Yes/No confirmation.
    ''' </summary>
    Private Sub btnAddAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAddress.Click

        Dim myRet As Long

        Dim tADDRESS1 As String
        Dim tADDRESS2 As String
        Dim tADDRESS3 As String
        Dim tADDRESS4 As String
        Dim tADDRESS5 As String

        Dim tPOSTCODE As String

        Dim tEMAIL As String
        Dim tWEBSITE As String

        Dim tCONTACTFNAME As String
        Dim tCONTACTSNAME As String
        Dim tCONTACTTITLE As String

        Dim ADDSYSID As Long
        Dim strSQL As String

        Dim oCmd As New OleDbCommand

        Dim myBool1 As Boolean
        Dim myBool2 As Boolean

        Dim frmMain As frmBellerophon

        frmMain = myDad

        myBool1 = False
        myBool2 = False

        Dim BSuccessful As Boolean = False

        Dim myKey As Long

        myBool1 = False
        myBool2 = False
        BSuccessful = False

        If myBool2 Then
            cMsgBoxOK("Ok", "Either one of the Address Type Boxes is not set to 'Y' or more than one of the Boxes is set to 'Y'", "Error", False, False)
        Else

            ' The insert runs only when cMsgBox returns 1; any other answer leaves the form
            ' unchanged.
            myKey = cMsgBox("Yes", "No", "Add this Address to the Customer?", "Confirm Address Save", False, False)

            If myKey = 1 Then

                Try

                    tADDRESS1 = txtAdd1.Text
                    tADDRESS2 = txtAdd2.Text
                    tADDRESS3 = txtAdd3.Text
                    tADDRESS4 = txtAdd4.Text
                    tADDRESS5 = txtAdd5.Text

                    tPOSTCODE = txtPostCode.Text

                    tEMAIL = txtEmail.Text
                    tWEBSITE = txtWeb.Text

                    tCONTACTFNAME = txtContactF.Text
                    tCONTACTSNAME = txtContactS.Text
                    tCONTACTTITLE = cboxTitle.Text

                    ' GetNewSeed supplies the new row's key before the insert, so the key is known
                    ' here and can be shown in lblADDSYSID afterwards.
                    myRet = GetNewSeed(myDad)

                    ADDSYSID = myRet.ToString

                    ' INVOICE, DELIVERY and HEADOFFICE are not taken from their combo boxes; the
                    ' VALUES list writes them as 'N', 'Y' and 'N', so every address added here is
                    ' stored as a delivery address.
                    strSQL = "INSERT INTO s3CUSTOMERADDRESSES (SYSID,CUSTOMERID,ADDRESS1,ADDRESS2,ADDRESS3,ADDRESS4,ADDRESS5,"
                    strSQL = strSQL & "POSTCODE,TELNO,FAX,MOBILE,EMAIL,WEBSITE,INVOICE,DELIVERY,HEADOFFICE,"
                    strSQL = strSQL & "CONTACTFORENAME,CONTACTSURNAME,CONTACTTITLE)"
                    strSQL = strSQL & " VALUES ("

                    ' The key goes in as literal text; the 15 question marks that follow stand for
                    ' CUSTOMERID, ADDRESS1 to ADDRESS5, POSTCODE, TELNO, FAX, MOBILE, EMAIL,
                    ' WEBSITE, CONTACTFORENAME, CONTACTSURNAME and CONTACTTITLE, in that order.
                    strSQL = strSQL & ADDSYSID.ToString & ",?,?,"
                    strSQL = strSQL & "?,?,?,?,"
                    strSQL = strSQL & "?,?,?,"
                    strSQL = strSQL & "?,?,?,'N','Y','N',"
                    strSQL = strSQL & "?,?,?)"

                    oCmd.CommandText = strSQL

                    ' OleDb binds "?" parameters by position, not by name, so these AddWithValue
                    ' calls must stay in the same order as the placeholders; swapping two lines
                    ' would swap the stored columns.
                    oCmd.Parameters.AddWithValue("?", Me.lblSYSID.Text)
                    oCmd.Parameters.AddWithValue("?", tADDRESS1)
                    oCmd.Parameters.AddWithValue("?", tADDRESS2)
                    oCmd.Parameters.AddWithValue("?", tADDRESS3)
                    oCmd.Parameters.AddWithValue("?", tADDRESS4)
                    oCmd.Parameters.AddWithValue("?", tADDRESS5)
                    oCmd.Parameters.AddWithValue("?", tPOSTCODE)
                    oCmd.Parameters.AddWithValue("?", txtTelno.Text)
                    oCmd.Parameters.AddWithValue("?", txtFaxno.Text)
                    oCmd.Parameters.AddWithValue("?", txtMobile.Text)
                    oCmd.Parameters.AddWithValue("?", tEMAIL)
                    oCmd.Parameters.AddWithValue("?", tWEBSITE)
                    oCmd.Parameters.AddWithValue("?", tCONTACTFNAME)
                    oCmd.Parameters.AddWithValue("?", tCONTACTSNAME)
                    oCmd.Parameters.AddWithValue("?", tCONTACTTITLE)

                    ' The command uses the main form's OleDb connection, not the ADO connection
                    ' the reads use.
                    oCmd.Connection = frmMain.myOleConnection
                    oCmd.ExecuteScalar()

                    cMsgBoxOK("Ok", "New Customer Delivery Address Saved.", "Save Complete", False, False)

                    ' lblADDSYSID is set to the new key only after the insert and the message
                    ' succeed; on failure the Catch leaves it as it was.
                    lblADDSYSID.Text = ADDSYSID.ToString

                    UpdateDetails()

                Catch ex As Exception


                    cMsgBoxOK("Ok", "Error Saving New Customer Address.", "Error", False, False)


                End Try

            End If

        End If

    End Sub

    ''' <summary>
    ''' Lets through digits, Backspace (code 8) and a single decimal point (code 46); every other
    ''' key is swallowed by setting e.Handled.
    ''' </summary>
    Private Sub txtDisc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc.KeyPress

        If Char.IsNumber(e.KeyChar) Then
        Else
            ' Asc gives the character code, which is compared against 8 and 46. For example, with
            ' "12.5" already typed, pressing "." finds the point at position 3, so the key is
            ' rejected.
            If Asc(e.KeyChar).ToString <> 8 Then
                If Asc(e.KeyChar) <> 46 Then
                    e.Handled = True
                Else
                    Dim iPointPos As Integer
                    iPointPos = InStr(1, txtDisc.Text, ".")
                    If iPointPos > 0 Then
                        e.Handled = True
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The list is rebuilt from the database each time it is opened, so ranges added elsewhere show
    ''' up without reopening the form.
    ''' </summary>
    Private Sub cboxRange_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxRange.DropDown

        PopRanges(cboxRange)

    End Sub

    ''' <summary>
    ''' Fills the given combo box with every range name in name order and records each range's SYSID
    ''' and name in arrRANGES at the same index as its combo item.
    ''' </summary>
    Private Sub PopRanges(ByVal myComboBox As System.Windows.Forms.ComboBox)

        Dim X As Short
        Dim recSET As Recordset
        Dim strSQL As String

        Try

            recSET = New Recordset

            strSQL = "SELECT * FROM s3RANGES ORDER BY rRANGENAME ASC"

            recSET.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            If recSET.RecordCount > 0 Then

                recSET.MoveFirst()
                myComboBox.Items.Clear()

                ' ReDim takes an upper bound, so the array holds RecordCount + 1 entries; the loop
                ' fills indexes 0 to RecordCount - 1.
                ReDim arrRANGES(recSET.RecordCount)

                For X = 0 To recSET.RecordCount - 1

                    arrRANGES(X).SYSID = recSET.Fields("SYSID").Value

                    arrRANGES(X).RANGE = recSET.Fields("rRANGENAME").Value

                    ' Items are added in the same order as arrRANGES is filled, which keeps a
                    ' combo SelectedIndex usable as an index into arrRANGES.
                    myComboBox.Items.Add(recSET.Fields("rRANGENAME").Value)
                    recSET.MoveNext()

                Next

            End If

            recSET.Close()

        Catch ex As Exception

            cMsgBoxOK("Ok", "Error Populating Ranges.", "Error", False, False)

        End Try

    End Sub

    ''' <summary>
    ''' The range panel is shown only while the range check box is ticked.
    ''' </summary>
    Private Sub chkboxRange_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxRange.CheckedChanged
        If chkboxRange.Checked Then
            pRange.Visible = True
        Else
            pRange.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Marking every key as handled blocks typing, so a range can only be picked from the list.
    ''' </summary>
    Private Sub cboxRange_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxRange.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Searches customers whose name contains the search text, leaving out the customer currently
    ''' on the form and those of type End User, and lists the matches as SYSID with name.
    ''' </summary>
    Private Sub btnFindCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindCust.Click

        Dim mySQL As String
        Dim X As Integer
        Dim tCUSTOMERID As Long
        Dim custItem As ListViewItem
        Dim rsFind As New Recordset
        Dim cmdFind As New ADODB.Command
        Dim strSQL As String = ""
        Dim strLike As String
        Dim strName As String

        ' The copy button stays disabled until a row of the new results is selected.
        btnCopyDiscToCust.Enabled = False

        ' The cleaned text is written back, so the box shows exactly what was searched for.
        strSQL = CleanString(txtCustSearch.Text)
        txtCustSearch.Text = strSQL

        mySQL = "SELECT s3CUSTOMER.SYSID, s3CUSTOMER.NAME, s3CUSTOMERTYPES.DESCRIPTION "
        mySQL = mySQL & "FROM s3CUSTOMER LEFT OUTER JOIN "
        mySQL = mySQL & "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID "
        mySQL = mySQL & "WHERE (s3CUSTOMER.NAME LIKE ? AND s3CUSTOMER.NAME<>?) "
        ' A customer with no matching type row gets a NULL DESCRIPTION from the outer join, and
        ' the <> test does not pass NULL, so such customers are also left out.
        mySQL = mySQL & "AND (s3CUSTOMERTYPES.DESCRIPTION <> 'End User') "
        mySQL = mySQL & "ORDER BY s3CUSTOMER.NAME ASC"

        ' Wildcards go on both sides for a contains match; searching "ab" binds "%ab%".
        strLike = "%" & strSQL & "%"
        strName = txtCustName.Text

        cmdFind.ActiveConnection = myDad.myConnection
        cmdFind.CommandText = mySQL
        ' The declared size is kept at 1 or more so an empty string still gives a valid parameter
        ' definition.
        cmdFind.Parameters.Append(cmdFind.CreateParameter("pLike", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(strLike.Length, 1), strLike))
        cmdFind.Parameters.Append(cmdFind.CreateParameter("pName", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(strName.Length, 1), strName))

        rsFind.Open(cmdFind, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        If rsFind.RecordCount > 0 Then
            lviewCustResults.Items.Clear()
            ' RecordCount from the keyset cursor sets the loop length, and MoveNext advances one
            ' row per pass.
            For X = 1 To rsFind.RecordCount

                tCUSTOMERID = rsFind.Fields("SYSID").Value
                ' The first column holds the customer SYSID as text and the subitem holds the
                ' name.
                custItem = New ListViewItem(CType(tCUSTOMERID, String))
                custItem.SubItems.Add(rsFind.Fields("NAME").Value)
                lviewCustResults.Items.AddRange(New ListViewItem() {custItem})
                rsFind.MoveNext()

            Next

        Else

            lviewCustResults.Items.Clear()
        End If
        rsFind.Close()


    End Sub

    Private Sub txtCustSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustSearch.KeyPress
        ' Enter (code 13) runs the search, but only when the box is not empty.
        If Asc(e.KeyChar).ToString = 13 Then
            If txtCustSearch.Text <> "" Then
                btnFindCust.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The copy-to-customer button is enabled exactly while a search result is selected.
    ''' </summary>
    Private Sub lviewCustResults_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewCustResults.SelectedIndexChanged
        If lviewCustResults.SelectedItems.Count > 0 Then
            btnCopyDiscToCust.Enabled = True
        Else
            btnCopyDiscToCust.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Mode ONE applies the discount structure to the customer selected in the search results.
    ''' </summary>
    Private Sub btnCopyDiscToCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyDiscToCust.Click
        CopyDiscStructure("ONE", "Are you sure you want to Copy this Discount Structure to the Selected Customer?")
    End Sub

    Private Sub btnCopyDiscToAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyDiscToAll.Click

        Dim sSAVETYPE As String = ""

        ' A customer type must be chosen before anything is copied.
        If cboxCustTypeDisc.Text = "" Then
            cMsgBoxOK("Ok", "You must choose a Customer Type from the drop down list.", "Type Error", False, False)
            Exit Sub
        End If

        ' The entry "ALL CUSTOMER TYPES" picks mode ALL; any other entry picks mode TYPE.
        If cboxCustTypeDisc.Text = "ALL CUSTOMER TYPES" Then
            ' Both branches pass the same mode; the replace check box only changes the wording of
            ' the prompt here.
            If chkboxReplace.Checked Then
                CopyDiscStructure("ALL", "Are you sure you want to Replace the Discount Structure for All Customer Types?")
            Else
                CopyDiscStructure("ALL", "Are you sure you want to Add this Discount Structure to All Customer Types?")
            End If
        Else
            If chkboxReplace.Checked Then
                CopyDiscStructure("TYPE", "Are you sure you want to Replace the Discount Structure for this Customer Type?")
            Else
                CopyDiscStructure("TYPE", "Are you sure you want to Add this Discount Structure to this Customer Type?")
            End If
        End If
    End Sub

End Class
