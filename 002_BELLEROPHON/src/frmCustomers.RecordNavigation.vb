' Lets the user browse customer records, search for them and view one customer's details, reading
' from the database through ADODB recordsets on myDad.myConnection. FormStart fills the lookup
' combos and then GetFirstRec loads the customer with the lowest CUSTOMERNO. Every way of choosing
' a record (first, Next, Previous or a search-list click) sets the same three values: lblSYSID,
' lblCUSTNO and myCurrentRecNo. It then calls UpdateDetails, which loads the controls from
' myCurrentRecNo. Next and Previous step from lblCUSTNO, and PopMoreAddresses reads lblSYSID, so
' these three values must agree before UpdateDetails runs.
Imports DevExpress.XtraBars
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraLayout
Imports DevExpress.XtraGrid.Columns.GridColumn

Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Despite its name, this handler is wired to the form's Load event, so the skin is applied
    ''' once when the form loads and not on each activation.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Style
        s3GBCode.Skin(Me)
    End Sub

    ''' <summary>
    ''' Clears bCustomers on mymum when the form is disposed; any exception is swallowed so disposal
    ''' is never interrupted.
    ''' </summary>
    Private Sub frmCustomers_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            ' Inside Try because mymum may not be usable during shutdown; a failure here is
            ' ignored.
            mymum.bCustomers = False
        Catch ex As Exception
        End Try
    End Sub

    'Start Form
    Public Sub FormStart()

        'Populate Combos
        PopCredCodes(cboxCredCode)
        ' The combos are filled before GetFirstRec so their item lists exist when UpdateDetails
        ' assigns their Text; PopCustStatus also fills arrSTATUS here.
        PopCustStatus(cboxStatus)
        PopCustTypes(cboxCustType)
        PopOutlets(cboxOutlet)
        PopManagerCodes(cboxManagerCode)
        PopCountryCodes(cboxCountryCode)
        PopTitles(cboxTitle)
        PopProdType(cboxProdType)

        'Load first record
        GetFirstRec()

    End Sub

    ''' <summary>
    ''' Loads the customer with the lowest CUSTOMERNO into the three shared values, then calls
    ''' UpdateDetails to fill the controls.
    ''' </summary>
    Private Sub GetFirstRec()

        '//Get First Record
        Dim sSQL As String
        Dim myRedSet As New ADODB.Recordset

        ' TOP 1 with ascending order returns only the lowest customer number.
        sSQL = "SELECT TOP 1 * FROM s3CUSTOMER ORDER BY CUSTOMERNO ASC"
        myRedSet.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' MoveFirst raises an error on an empty recordset, so it is wrapped and the RecordCount
        ' check below decides what happens next.
        Try
            myRedSet.MoveFirst()
        Catch ex As Exception
        End Try
        ' On an empty table the labels and myCurrentRecNo keep their previous values, and
        ' UpdateDetails still runs with them.
        If myRedSet.RecordCount > 0 Then
            lblSYSID.Text = myRedSet.Fields("SYSID").Value
            lblCUSTNO.Text = myRedSet.Fields("CUSTOMERNO").Value
            ' myCurrentRecNo is taken from the label just set, so the label and the key used by
            ' UpdateDetails match.
            myCurrentRecNo = CType(lblSYSID.Text, Integer)
        End If

        'Close	
        myRedSet.Close()

        'Update Form Controls
        Call UpdateDetails()

    End Sub

    ''' <summary>
    ''' Runs one joined query for the customer whose SYSID is myCurrentRecNo and copies the first
    ''' returned row into the form's controls.
    ''' </summary>
    Private Sub UpdateDetails()

        Dim strSQL As String
        Dim myRedSet As New ADODB.Recordset

        'Get record
        Try

            ' Every column gets an alias so that same-named columns from different joined tables
            ' (NAME, SYSID, cCODE) can be read apart below.
            strSQL = "SELECT CUST.NAME AS cNAME,CUST.CUSTOMERNO AS cCUSTNO,CUST.ACCOUNTNO AS cACCNO,"
            strSQL += "CUST.CREDITLIMIT AS cLIMIT,CUST.ADATETIME AS cADATETIME,CUST.LDATETIME AS cLDATETIME,"
            strSQL += "STAFFADD.FORENAME AS FORENAMEADD, STAFFADD.SURNAME AS SURNAMEADD,"
            strSQL += "STAFFUP.FORENAME AS FORENAMEUP, STAFFUP.SURNAME AS SURNAMEUP,"
            strSQL += "s3CUSTOMERSTATUS.STATUS as CUSTSTATUS,"
            strSQL += "s3CUSTOMERTYPES.DESCRIPTION AS CUSTTYPE, s3SALESOUTLETS.NAME AS OUTLET,"
            strSQL += "s3CUSTOMERADDRESSES.SYSID as cADDSYSID,"
            strSQL += "s3CUSTOMERADDRESSES.ADDRESS1 as cADD1, s3CUSTOMERADDRESSES.ADDRESS2 as cADD2,"
            strSQL += "s3CUSTOMERADDRESSES.ADDRESS3 as cADD3, s3CUSTOMERADDRESSES.ADDRESS4 as cADD4,"
            strSQL += "s3CUSTOMERADDRESSES.ADDRESS5 as cADD5, s3CUSTOMERADDRESSES.POSTCODE as cPOST,"
            strSQL += "s3CUSTOMERADDRESSES.TELNO as cTEL, s3CUSTOMERADDRESSES.FAX as cFAX,"
            strSQL += "s3CUSTOMERADDRESSES.MOBILE as cMOBILE,"
            strSQL += "s3CUSTOMERADDRESSES.EMAIL as cEMAIL, s3CUSTOMERADDRESSES.WEBSITE as cWEB,"
            strSQL += "s3CUSTOMERADDRESSES.CONTACTTITLE as cTITLE, s3CUSTOMERADDRESSES.CONTACTFORENAME as cFORENAME,"
            strSQL += "s3CUSTOMERADDRESSES.CONTACTSURNAME as cSURNAME, s3CUSTOMERADDRESSES.INVOICE as cINVOICE,"
            strSQL += "s3CUSTOMERADDRESSES.DELIVERY as cDEL, s3CUSTOMERADDRESSES.HEADOFFICE as cHQ, "

            strSQL += "s3MARKETLEADS.SOURCENAME AS SOURCEM, s3MARKETLEADS1.SOURCENAME AS SOURCED, "
            strSQL += "s3CUSTOMERCREDIT.cCODE as CREDITCODE , s3MANAGERCODES.mSTAFFCODE as STCODE, "
            strSQL += "s3COUNTRYCODES.cCODE as COUNTRYCODE,CUST.EXCLUDEMAIL,CUST.FORCEROUTE "
            strSQL += "FROM s3CUSTOMER CUST "
            ' Every join is LEFT OUTER, so the customer row comes back even with no address,
            ' status or lookup match. The address join yields one row per address, which is why
            ' RecordCount can exceed 1.
            strSQL += "LEFT OUTER JOIN s3CUSTOMERADDRESSES ON CUST.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID "
            strSQL += "LEFT OUTER JOIN s3CUSTOMERSTATUS ON CUST.STATUS = s3CUSTOMERSTATUS.SYSID "
            strSQL += "LEFT OUTER JOIN s3STAFF STAFFADD ON CUST.ADDEDBY = STAFFADD.USERid "
            strSQL += "LEFT OUTER JOIN s3STAFF STAFFUP ON CUST.LASTUPDBY = STAFFUP.USERid "
            strSQL += "LEFT OUTER JOIN s3CUSTOMERTYPES ON CUST.TYPE = s3CUSTOMERTYPES.SYSID "
            strSQL += "LEFT OUTER JOIN s3SALESOUTLETS ON CUST.RETAILOUTLET = s3SALESOUTLETS.SYSID "
            ' s3MARKETLEADS is joined twice under two names, once for SOURCED and once for
            ' SOURCEM, giving the two source descriptions SOURCED and SOURCEM.
            strSQL += "LEFT OUTER JOIN s3MARKETLEADS AS s3MARKETLEADS1 ON CUST.SOURCED = s3MARKETLEADS1.SYSID "
            strSQL += "LEFT OUTER JOIN s3MARKETLEADS ON CUST.SOURCEM = s3MARKETLEADS.SYSID "
            strSQL += "LEFT OUTER JOIN s3CUSTOMERCREDIT ON CUST.CREDITCODE = s3CUSTOMERCREDIT.SYSID "
            strSQL += "LEFT OUTER JOIN s3MANAGERCODES ON CUST.MANAGERCODE = s3MANAGERCODES.SYSID "
            strSQL += "LEFT OUTER JOIN s3COUNTRYCODES ON CUST.COUNTRYCODE = s3COUNTRYCODES.SYSID "
            ' myCurrentRecNo is an Integer, so it is concatenated as a bare number with no
            ' quoting.
            strSQL += "WHERE CUST.SYSID = " & myCurrentRecNo.ToString

            'Open Table
            myRedSet.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            'Found Company
            If myRedSet.RecordCount > 0 Then
                ' Only the first row is read; when there are several addresses, the address shown
                ' is whichever row the database returns first.
                myRedSet.MoveFirst()

                '//Master Details
                txtCustName.Text = myRedSet.Fields("cNAME").Value
                txtCustNo.Text = myRedSet.Fields("cCUSTNO").Value
                txtAccNo.Text = myRedSet.Fields("cACCNO").Value
                ' Keeps the account number as loaded, separate from the editable text box.
                myOldAccountNo = myRedSet.Fields("cACCNO").Value
                ' Columns that come from the outer joins or may be empty are passed through
                ' FixNull; name, number and account number above are assigned directly.
                txtCreditLimit.Text = s3GBCode.FixNull(myRedSet.Fields("cLIMIT").Value)
                cboxCredCode.Text = s3GBCode.FixNull(myRedSet.Fields("CREDITCODE").Value)
                cboxStatus.Text = s3GBCode.FixNull(myRedSet.Fields("CUSTSTATUS").Value)
                cboxCustType.Text = s3GBCode.FixNull(myRedSet.Fields("CUSTTYPE").Value)
                cboxOutlet.Text = s3GBCode.FixNull(myRedSet.Fields("OUTLET").Value)
                cboxManagerCode.Text = s3GBCode.FixNull(myRedSet.Fields("STCODE").Value)
                cboxCountryCode.Text = s3GBCode.FixNull(myRedSet.Fields("COUNTRYCODE").Value)
                ' ToString turns a database Null into an empty string before FixNull sees it.
                cboxSourceMaster.Text = s3GBCode.FixNull(myRedSet.Fields("SOURCEM").Value.ToString)
                cboxSourceDetail.Text = s3GBCode.FixNull(myRedSet.Fields("SOURCED").Value.ToString)

                'Address
                txtAdd1.Text = s3GBCode.FixNull(myRedSet.Fields("cADD1").Value)
                txtAdd2.Text = s3GBCode.FixNull(myRedSet.Fields("cADD2").Value)
                txtAdd3.Text = s3GBCode.FixNull(myRedSet.Fields("cADD3").Value)
                txtAdd4.Text = s3GBCode.FixNull(myRedSet.Fields("cADD4").Value)
                txtAdd5.Text = s3GBCode.FixNull(myRedSet.Fields("cADD5").Value)
                txtPostCode.Text = s3GBCode.FixNull(myRedSet.Fields("cPOST").Value)
                txtTelno.Text = s3GBCode.FixNull(myRedSet.Fields("cTEL").Value)
                txtFaxno.Text = s3GBCode.FixNull(myRedSet.Fields("cFAX").Value)
                txtMobile.Text = s3GBCode.FixNull(myRedSet.Fields("cMOBILE").Value)
                txtEmail.Text = s3GBCode.FixNull(myRedSet.Fields("cEMAIL").Value)
                txtWeb.Text = s3GBCode.FixNull(myRedSet.Fields("cWEB").Value)
                cboxTitle.Text = s3GBCode.FixNull(myRedSet.Fields("cTITLE").Value)
                txtContactF.Text = s3GBCode.FixNull(myRedSet.Fields("cFORENAME").Value)
                txtContactS.Text = s3GBCode.FixNull(myRedSet.Fields("cSURNAME").Value)
                cboxInvoice.Text = s3GBCode.FixNull(myRedSet.Fields("cINVOICE").Value)
                cboxDelivery.Text = s3GBCode.FixNull(myRedSet.Fields("cDEL").Value)
                cboxHeadOffice.Text = s3GBCode.FixNull(myRedSet.Fields("cHQ").Value)

                'Audit/Date
                lblAddedBy.Text = myRedSet.Fields("FORENAMEADD").Value + " " + myRedSet.Fields("SURNAMEADD").Value
                ' The date and time of the same column go to separate labels; for example, a value
                ' at 14:05 shows as "14:05" in the time label and as day/month/year in the date
                ' label.
                lblDate1.Text = Format(myRedSet.Fields("cADATETIME").Value, "dd/MM/yyyy")
                lblTime1.Text = Format(myRedSet.Fields("cADATETIME").Value, "HH:mm")
                lblUpdateBy.Text = myRedSet.Fields("FORENAMEUP").Value + " " + myRedSet.Fields("SURNAMEUP").Value
                lblDate2.Text = Format(myRedSet.Fields("cLDATETIME").Value, "dd/MM/yyyy")
                lblTime2.Text = Format(myRedSet.Fields("cLDATETIME").Value, "HH:mm")

                'Addresses...
                lblADDSYSID.Text = s3GBCode.FixNull(myRedSet.Fields("cADDSYSID").Value)

                'EXCLUDE FROM MAILINGS
                chkExcludeMail.Checked = s3GBCode.FixNullBool(myRedSet.Fields("EXCLUDEMAIL").Value)

                'FORCE DELIVERY ROUTE
                cbForce.Checked = s3GBCode.FixNullBool(myRedSet.Fields("FORCEROUTE").Value)

                'Update Count
                lblCustCount.Text = "Customer Records (" & s3GBCode.CondRecordCount(myDad, "s3CUSTOMER", "SYSID>0").ToString & ")"

                'More Addresses
                If myRedSet.RecordCount > 1 Then
                    ' More than one row means the customer has several address rows, so the
                    ' extra-addresses panel is shown and filled.
                    pMoreCusts.Visible = True
                    ' PopMoreAddresses looks up addresses by lblSYSID, so that label must already
                    ' hold this customer's SYSID.
                    PopMoreAddresses()
                Else
                    pMoreCusts.Visible = False
                End If
            End If
        Catch ex As Exception
            ' Any failure in the query or the field reads lands here and shows a single message.
            ' The controls may then be partly updated.
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving Customer Details.", "Error", False, False)
        Finally
            'Close
            If myRedSet.State <> ADODB.ObjectStateEnum.adStateClosed Then myRedSet.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fills lviewMoreAddresses with one line per address row of the current customer, showing its
    ''' SYSID and its function.
    ''' </summary>
    Private Sub PopMoreAddresses()

        Dim myFunction As String = ""
        Dim lngSysid As Long
        Dim itemx As ListViewItem
        Dim x As Int16

        Dim strSQL As String
        Dim myRedSet As New ADODB.Recordset
        ' CUSTOMERID is compared as a quoted string; any single quotes in the label are doubled so
        ' they cannot end the literal.
        strSQL = "SELECT * FROM s3CUSTOMERADDRESSES WHERE CUSTOMERID='" & Replace(lblSYSID.Text, "'", "''") & "'"
        myRedSet.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        'Found Company
        If myRedSet.RecordCount > 0 Then
            ' The list is cleared only when rows exist; with no rows, the previous contents stay.
            myRedSet.MoveFirst()

            'Clear
            lviewMoreAddresses.Items.Clear()

            'Loop
            For x = 1 To myRedSet.RecordCount

                'Get Function
                myFunction = ""
                ' The later checks overwrite the earlier ones, so an address flagged Y for both
                ' INVOICE and HEADOFFICE shows "HEAD OFFICE", and one with no Y flags shows an
                ' empty function.
                If myRedSet.Fields("INVOICE").Value = "Y" Then myFunction = "INVOICE"
                If myRedSet.Fields("DELIVERY").Value = "Y" Then myFunction = "DELIVERY"
                If myRedSet.Fields("HEADOFFICE").Value = "Y" Then myFunction = "HEAD OFFICE"

                'Details
                lngSysid = myRedSet.Fields("SYSID").Value

                'Add Existing
                itemx = New ListViewItem(CType(lngSysid, String))
                ' The first column holds the address SYSID and the second holds the function.
                itemx.SubItems.Add(myFunction)

                'Add
                lviewMoreAddresses.Items.AddRange(New ListViewItem() {itemx})

                'Next Rec
                myRedSet.MoveNext()
            Next
        End If
        ' The recordset is closed whether or not rows were found.
        myRedSet.Close()

    End Sub

    ''' <summary>
    ''' Moves to the customer with the next higher CUSTOMERNO after the one in lblCUSTNO.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        Dim strSQL As String
        Dim myRedSet As New ADODB.Recordset

        '//Get Next record
        strSQL = "SELECT TOP 1 * FROM s3CUSTOMER "
        ' Val reads the label as a number; for example, "105" gives CUSTOMERNO >105. Non-numeric
        ' text gives 0, which selects the lowest positive customer number.
        strSQL += "WHERE CUSTOMERNO >" & CLng(Val(lblCUSTNO.Text)).ToString & " ORDER BY CUSTOMERNO ASC"
        myRedSet.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        ' At the last customer no row comes back, so the labels stay unchanged and UpdateDetails
        ' reloads the same record.
        If myRedSet.RecordCount > 0 Then
            myRedSet.MoveFirst()
            lblSYSID.Text = myRedSet.Fields("SYSID").Value
            lblCUSTNO.Text = myRedSet.Fields("CUSTOMERNO").Value
            myCurrentRecNo = CType(lblSYSID.Text, Integer)
        End If
        ' The Update button is enabled whether or not a move happened.
        btnUpdate.Enabled = True

        'Close	
        myRedSet.Close()

        'Update Form Controls
        Call UpdateDetails()
    End Sub

    ''' <summary>
    ''' Mirror of btnNext_Click: it moves to the nearest lower CUSTOMERNO.
    ''' </summary>
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click

        Dim strSQL As String
        Dim myRedSet As New ADODB.Recordset

        '//Get Previous record
        strSQL = "SELECT TOP 1 * FROM s3CUSTOMER "
        ' A less-than filter with descending order makes TOP 1 the nearest lower number, not the
        ' lowest in the table.
        strSQL += "WHERE CUSTOMERNO <" & CLng(Val(lblCUSTNO.Text)).ToString & " ORDER BY CUSTOMERNO DESC"
        myRedSet.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        If myRedSet.RecordCount > 0 Then
            myRedSet.MoveFirst()
            lblSYSID.Text = myRedSet.Fields("SYSID").Value
            lblCUSTNO.Text = myRedSet.Fields("CUSTOMERNO").Value
            myCurrentRecNo = CType(lblSYSID.Text, Integer)
        End If
        btnUpdate.Enabled = True

        'Close	
        myRedSet.Close()

        'Update Form Controls
        Call UpdateDetails()
    End Sub

    ''' <summary>
    ''' Searches customers by NAME using the text in txtFind and fills lviewCustNames with SYSID,
    ''' customer number and name.
    ''' </summary>
    Private Sub PopCustNameList()

        Dim strSQL As String
        Dim intLen As Integer
        Dim i As Integer
        Dim myRedSet As New ADODB.Recordset

        Dim bBadFind As Boolean = False
        Dim myFind As String

        'Does not allow percent character
        intLen = Len(txtFind.Text)
        ' Any % in the text rejects the whole search: the box is cleared and the list and count
        ' are left untouched.
        For i = 1 To intLen
            If Mid$(txtFind.Text, i, 1) = "%" Then
                bBadFind = True
            End If
        Next i

        If bBadFind = True Then
            myFind = ""
            txtFind.Text = ""

        Else

            'Check
            myFind = txtFind.Text

            '//Look for records
            Dim myPattern As String
            ' Fuzzy search matches the text anywhere in the name; otherwise it matches only names
            ' that start with it. For example, "Smi" becomes "%Smi%" or "Smi%".
            If cboxFuzzy.CheckState = CheckState.Checked Then
                myPattern = "%" & myFind & "%"
            Else
                myPattern = myFind & "%"
            End If
            ' The pattern is passed as a command parameter, not joined into the SQL text, so
            ' quotes typed by the user need no escaping.
            strSQL = "SELECT * FROM s3CUSTOMER WHERE NAME LIKE ? ORDER BY NAME ASC"

            Dim myCmd As New ADODB.Command
            myCmd.ActiveConnection = myDad.myConnection
            myCmd.CommandText = strSQL
            myCmd.CommandType = ADODB.CommandTypeEnum.adCmdText
            ' The pattern always contains at least one %, so its length is at least 1 and Math.Max
            ' never changes it.
            myCmd.Parameters.Append(myCmd.CreateParameter("NAME", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, myPattern.Length), myPattern))
            myRedSet.Open(myCmd, Type.Missing, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            'Clear
            lviewCustNames.Items.Clear()

            'Add Records
            If myRedSet.RecordCount > 0 Then
                ' The count label comes from RecordCount, which the keyset cursor provides before
                ' the loop starts.
                lblRecCount.Text = "Customers Found (" & myRedSet.RecordCount.ToString & ")"
                myRedSet.MoveFirst()

                Dim lngSysid As Long
                Dim itemx As ListViewItem

                ' Each item holds SYSID as its text, then CUSTOMERNO and NAME as sub-items;
                ' lviewCustNames_SelectedIndexChanged reads columns 0 and 1 in that order.
                For i = 1 To myRedSet.RecordCount
                    lngSysid = myRedSet.Fields("SYSID").Value
                    itemx = New ListViewItem(CType(lngSysid, String))
                    itemx.SubItems.Add(myRedSet.Fields("CUSTOMERNO").Value)
                    itemx.SubItems.Add(myRedSet.Fields("NAME").Value)
                    lviewCustNames.Items.AddRange(New ListViewItem() {itemx})

                    myRedSet.MoveNext()
                Next i
            Else
                ' With no matches, the list is already cleared above, so only the count needs
                ' resetting.
                lblRecCount.Text = "Customers Found (0)"
            End If

            'close
            myRedSet.Close()

        End If


    End Sub

    ''' <summary>
    ''' Changing the search type clears the search text, and the fuzzy option is shown only for
    ''' "Customer Name".
    ''' </summary>
    Private Sub cboxFindBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxFindBy.SelectedIndexChanged
        'Check Which Fen to display
        txtFind.Text = ""
        If cboxFindBy.Text = "Customer Name" Then
            cboxFuzzy.Visible = True
        Else
            cboxFuzzy.Visible = False
        End If
    End Sub

    Private Sub txtFind_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFind.KeyPress

        'Enter
        If Asc(e.KeyChar).ToString = 13 Then
            ' An empty box does not run a search, the same rule btnFind_Click applies.
            If txtFind.Text <> "" Then
                Call PopCustNameList()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Marking key events as handled stops typing in the combo, so it changes only by picking from
    ''' its list.
    ''' </summary>
    Private Sub cboxFindBy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxFindBy.KeyDown
        e.Handled = True
    End Sub

    ''' <summary>
    ''' KeyPress is swallowed as well, because blocking KeyDown alone still lets characters through.
    ''' </summary>
    Private Sub cboxFindBy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxFindBy.KeyPress
        e.Handled = True
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        If txtFind.Text <> "" Then
            Call PopCustNameList()
        End If
    End Sub

    ''' <summary>
    ''' The status list is re-read every time it drops down, so rows added elsewhere appear without
    ''' reopening the form.
    ''' </summary>
    Private Sub cboxStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxStatus.DropDown
        PopCustStatus(cboxStatus)
    End Sub

    ''' <summary>
    ''' Fills the combo with status names and arrSTATUS with matching SYSID/description pairs, so
    ''' combo item r corresponds to arrSTATUS(r).
    ''' </summary>
    Private Sub PopCustStatus(ByVal myComboxBox As ComboBox)

        Dim strSQL As String
        Dim myRedSet As New ADODB.Recordset
        Dim r As Int16

        strSQL = "SELECT * FROM s3CUSTOMERSTATUS"
        myRedSet.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        ' When no rows exist, the existing combo items and arrSTATUS are left as they were.
        If myRedSet.RecordCount > 0 Then		'If there are records continue...
            myRedSet.MoveFirst()
            myComboxBox.Items.Clear()

            'Dimension
            ReDim arrSTATUS(myRedSet.RecordCount)

            For r = 0 To myRedSet.RecordCount - 1	'For the number of reords found, loop though..
                arrSTATUS(r).SYSID = CType(myRedSet.Fields("SYSID").Value, Long)
                arrSTATUS(r).DESC = myRedSet.Fields("STATUS").Value
                myComboxBox.Items.Add(myRedSet.Fields("STATUS").Value)
                myRedSet.MoveNext()			    'And move on to the next record.
            Next					                'Get next record, increment counter, jump to top of loop...
        End If
        myRedSet.Close()			            'Close the Recordset when you are finished. 

    End Sub

    ''' <summary>
    ''' Loads the clicked search result as the current customer, setting the same shared values as
    ''' navigation does.
    ''' </summary>
    Private Sub lviewCustNames_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewCustNames.SelectedIndexChanged

        ' SelectedIndexChanged also fires when a selection is cleared, so an empty selection is
        ' ignored.
        If lviewCustNames.SelectedItems.Count > 0 Then

            'Cancel
            btnCancel.PerformClick()

            'Get Deatils
            myCurrentRecNo = CType(lviewCustNames.SelectedItems(0).SubItems(0).Text, Integer)

            'Set Labels
            lblSYSID.Text = lviewCustNames.SelectedItems(0).SubItems(0).Text
            ' Setting lblCUSTNO lets Next and Previous continue from the selected customer.
            lblCUSTNO.Text = lviewCustNames.SelectedItems(0).SubItems(1).Text

            'reload records
            Call UpdateDetails()
        End If

    End Sub

End Class
