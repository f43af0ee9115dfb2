' Loads and navigates customer records from s3CUSTOMER one at a time, ordered by CUSTOMERNO, and
' shows each record's details, addresses, tasks and job roles on the form. GetFirstRec,
' btnNext_Click and btnPrevious_Click each pick one customer with a TOP 1 query and store its
' SYSID and number in lblSYSID, lblCUSTNO and myCurrentRecNo. They then call UpdateDetails, which
' reads that shared state to fill every display. The navigation queries and the task and role
' lookups all depend on lblCUSTNO already holding a customer number, so GetFirstRec must run
' first, which FormStart does. A separate name search fills lviewCustNames from a parameterised
' LIKE query.
Imports ADODB
Imports System.Data.OleDb
Imports System.Math

Partial Public Class frmCRMCustomers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Despite its name, this handles the form's Load event, so Skin is applied once when the form
    ''' loads.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    Private Sub frmCustomers_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            ' Clears the bCustomers flag on mymum when the form goes away; any exception here is
            ' swallowed so that disposal itself does not fail.
            mymum.bCustomers = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The first customer is loaded before the combo boxes are filled, so UpdateDetails sets their
    ''' Text before each Pop routine runs against its box.
    ''' </summary>
    Sub FormStart()
        GetFirstRec()
        PopCredCodes(cboxCredCode)
        PopCustStatus(cboxStatus)
        PopCustTypes(cboxCustType)
        PopOutlets(cboxOutlet)
        PopManagerCodes(cboxManagerCode)
        PopCountryCodes(cboxCountryCode)
        PopTitles(cboxTitle)
        PopProdType(cboxProdType)
    End Sub
    ''' <summary>
    ''' Selects the customer with the lowest CUSTOMERNO. If the table is empty, the labels and
    ''' myCurrentRecNo keep whatever they held, and UpdateDetails still runs with those values.
    ''' </summary>
    Friend Sub GetFirstRec()
        Dim myRecordSet As New Recordset
        Dim myQuery As String

        myQuery = "SELECT TOP 1 * FROM s3CUSTOMER ORDER BY CUSTOMERNO ASC"

        myRecordSet.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        Try
            ' MoveFirst raises an error on an empty recordset; the error is ignored here and the
            ' RecordCount check below handles the empty case instead.
            myRecordSet.MoveFirst()
        Catch ex As Exception

        End Try


        If myRecordSet.RecordCount > 0 Then
            lblSYSID.Text = myRecordSet.Fields.Item("SYSID").Value
            lblCUSTNO.Text = myRecordSet.Fields.Item("CUSTOMERNO").Value
            ' myCurrentRecNo is the key that UpdateDetails filters on; it is copied from the
            ' label, so the two always match after a successful read.
            myCurrentRecNo = lblSYSID.Text
        End If
        myRecordSet.Close()
        UpdateDetails()

    End Sub
    ''' <summary>
    ''' Builds one query that joins the customer to its lookup tables with LEFT OUTER JOINs, so a
    ''' missing lookup row yields nulls rather than dropping the customer. Because addresses are
    ''' joined too, a customer with N addresses returns N rows, and only the first row fills the
    ''' fields. Any error shows one message, and Finally closes whichever recordset is open.
    ''' </summary>
    Private Sub UpdateDetails()
        Dim myRecordSet As New Recordset
        Dim myQueryString As String

        Try
            myQueryString = "SELECT CUST.NAME AS cNAME,CUST.CUSTOMERNO AS cCUSTNO,CUST.ACCOUNTNO AS cACCNO,"
            myQueryString = myQueryString & "CUST.CREDITLIMIT AS cLIMIT,CUST.ADATETIME AS cADATETIME,CUST.LDATETIME AS cLDATETIME,"
            myQueryString = myQueryString & "STAFFADD.FORENAME AS FORENAMEADD, STAFFADD.SURNAME AS SURNAMEADD,"
            myQueryString = myQueryString & "STAFFUP.FORENAME AS FORENAMEUP, STAFFUP.SURNAME AS SURNAMEUP,"
            myQueryString = myQueryString & "s3CUSTOMERSTATUS.STATUS as CUSTSTATUS,"
            myQueryString = myQueryString & "s3CUSTOMERTYPES.DESCRIPTION AS CUSTTYPE, s3SALESOUTLETS.NAME AS OUTLET,"
            myQueryString = myQueryString & "s3CUSTOMERADDRESSES.SYSID as cADDSYSID,"
            myQueryString = myQueryString & "s3CUSTOMERADDRESSES.ADDRESS1 as cADD1, s3CUSTOMERADDRESSES.ADDRESS2 as cADD2,"
            myQueryString = myQueryString & "s3CUSTOMERADDRESSES.ADDRESS3 as cADD3, s3CUSTOMERADDRESSES.ADDRESS4 as cADD4,"
            myQueryString = myQueryString & "s3CUSTOMERADDRESSES.ADDRESS5 as cADD5, s3CUSTOMERADDRESSES.POSTCODE as cPOST,"
            myQueryString = myQueryString & "s3CUSTOMERADDRESSES.TELNO as cTEL, s3CUSTOMERADDRESSES.FAX as cFAX,"
            myQueryString = myQueryString & "s3CUSTOMERADDRESSES.MOBILE as cMOBILE,"
            myQueryString = myQueryString & "s3CUSTOMERADDRESSES.EMAIL as cEMAIL, s3CUSTOMERADDRESSES.WEBSITE as cWEB,"
            myQueryString = myQueryString & "s3CUSTOMERADDRESSES.CONTACTTITLE as cTITLE, s3CUSTOMERADDRESSES.CONTACTFORENAME as cFORENAME,"
            myQueryString = myQueryString & "s3CUSTOMERADDRESSES.CONTACTSURNAME as cSURNAME, s3CUSTOMERADDRESSES.INVOICE as cINVOICE,"
            myQueryString = myQueryString & "s3CUSTOMERADDRESSES.DELIVERY as cDEL, s3CUSTOMERADDRESSES.HEADOFFICE as cHQ, "
            myQueryString = myQueryString & "s3MARKETLEADS.SOURCENAME AS SOURCEM, s3MARKETLEADS1.SOURCENAME AS SOURCED, "
            myQueryString = myQueryString & "s3CUSTOMERCREDIT.cCODE as CREDITCODE , s3MANAGERCODES.mSTAFFCODE as STCODE, "
            myQueryString = myQueryString & "s3COUNTRYCODES.cCODE as COUNTRYCODE,CUST.EXCLUDEMAIL,CUST.FORCEROUTE "
            myQueryString = myQueryString & "FROM s3CUSTOMER CUST "
            myQueryString = myQueryString & "LEFT OUTER JOIN s3CUSTOMERADDRESSES ON CUST.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID "
            myQueryString = myQueryString & "LEFT OUTER JOIN s3CUSTOMERSTATUS ON CUST.STATUS = s3CUSTOMERSTATUS.SYSID "
            myQueryString = myQueryString & "LEFT OUTER JOIN s3STAFF STAFFADD ON CUST.ADDEDBY = STAFFADD.USERid "
            myQueryString = myQueryString & "LEFT OUTER JOIN s3STAFF STAFFUP ON CUST.LASTUPDBY = STAFFUP.USERid "
            myQueryString = myQueryString & "LEFT OUTER JOIN s3CUSTOMERTYPES ON CUST.TYPE = s3CUSTOMERTYPES.SYSID "
            myQueryString = myQueryString & "LEFT OUTER JOIN s3SALESOUTLETS ON CUST.RETAILOUTLET = s3SALESOUTLETS.SYSID "
            myQueryString = myQueryString & "LEFT OUTER JOIN s3MARKETLEADS AS s3MARKETLEADS1 ON CUST.SOURCED = s3MARKETLEADS1.SYSID "
            myQueryString = myQueryString & "LEFT OUTER JOIN s3MARKETLEADS ON CUST.SOURCEM = s3MARKETLEADS.SYSID "
            myQueryString = myQueryString & "LEFT OUTER JOIN s3CUSTOMERCREDIT ON CUST.CREDITCODE = s3CUSTOMERCREDIT.SYSID "
            myQueryString = myQueryString & "LEFT OUTER JOIN s3MANAGERCODES ON CUST.MANAGERCODE = s3MANAGERCODES.SYSID "
            myQueryString = myQueryString & "LEFT OUTER JOIN s3COUNTRYCODES ON CUST.COUNTRYCODE = s3COUNTRYCODES.SYSID "

            ' The filter is the numeric SYSID held in myCurrentRecNo, concatenated unquoted into
            ' the SQL.
            myQueryString = myQueryString & "WHERE CUST.SYSID = " & myCurrentRecNo.ToString


            myRecordSet.Open(myQueryString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            ' When no row matches, every customer field keeps its previous contents, but the task
            ' and role sections below still run.
            If myRecordSet.RecordCount > 0 Then
                myRecordSet.MoveFirst()

                'CUSTOMER
                '********************
                txtCustName.Text = myRecordSet.Fields.Item("cNAME").Value
                txtCustNo.Text = myRecordSet.Fields.Item("cCUSTNO").Value
                txtAccNo.Text = myRecordSet.Fields.Item("cACCNO").Value
                ' Keeps the account number as it was loaded, separately from the editable text
                ' box.
                myOldAccountNo = myRecordSet.Fields.Item("cACCNO").Value
                ' Nullable or joined columns pass through FixNull; the name, customer number and
                ' account number above are assigned directly.
                txtCreditLimit.Text = FixNull(myRecordSet.Fields.Item("cLIMIT").Value)
                cboxCredCode.Text = FixNull(myRecordSet.Fields.Item("CREDITCODE").Value)
                cboxStatus.Text = FixNull(myRecordSet.Fields.Item("CUSTSTATUS").Value)
                cboxCustType.Text = FixNull(myRecordSet.Fields.Item("CUSTTYPE").Value)
                cboxOutlet.Text = FixNull(myRecordSet.Fields.Item("OUTLET").Value)
                cboxManagerCode.Text = FixNull(myRecordSet.Fields.Item("STCODE").Value)
                cboxCountryCode.Text = FixNull(myRecordSet.Fields.Item("COUNTRYCODE").Value)

                cboxSourceMaster.Text = FixNull(myRecordSet.Fields.Item("SOURCEM").Value.ToString)
                cboxSourceDetail.Text = FixNull(myRecordSet.Fields.Item("SOURCED").Value.ToString)

                'CUSTOMERADDRESSES
                '********************************
                txtAdd1.Text = FixNull(myRecordSet.Fields.Item("cADD1").Value)
                txtAdd2.Text = FixNull(myRecordSet.Fields.Item("cADD2").Value)
                txtAdd3.Text = FixNull(myRecordSet.Fields.Item("cADD3").Value)
                txtAdd4.Text = FixNull(myRecordSet.Fields.Item("cADD4").Value)
                txtAdd5.Text = FixNull(myRecordSet.Fields.Item("cADD5").Value)
                txtPostCode.Text = FixNull(myRecordSet.Fields.Item("cPOST").Value)
                txtTelno.Text = FixNull(myRecordSet.Fields.Item("cTEL").Value)
                txtFaxno.Text = FixNull(myRecordSet.Fields.Item("cFAX").Value)
                txtMobile.Text = FixNull(myRecordSet.Fields.Item("cMOBILE").Value)
                txtEmail.Text = FixNull(myRecordSet.Fields.Item("cEMAIL").Value)
                txtWeb.Text = FixNull(myRecordSet.Fields.Item("cWEB").Value)
                cboxTitle.Text = FixNull(myRecordSet.Fields.Item("cTITLE").Value)
                txtContactF.Text = FixNull(myRecordSet.Fields.Item("cFORENAME").Value)
                txtContactS.Text = FixNull(myRecordSet.Fields.Item("cSURNAME").Value)
                cboxInvoice.Text = FixNull(myRecordSet.Fields.Item("cINVOICE").Value)
                cboxDelivery.Text = FixNull(myRecordSet.Fields.Item("cDEL").Value)
                cboxHeadOffice.Text = FixNull(myRecordSet.Fields.Item("cHQ").Value)

                ' The "added by" and "updated by" names come from two separate joins on s3STAFF,
                ' one on ADDEDBY and one on LASTUPDBY.
                lblAddedBy.Text = myRecordSet.Fields.Item("FORENAMEADD").Value + " " + myRecordSet.Fields.Item("SURNAMEADD").Value
                ' The date shows as dd/MM/yyyy and the time in 24-hour HH:mm, so an afternoon
                ' timestamp appears as, for example, 14:05.
                lblDate1.Text = Format(myRecordSet.Fields.Item("cADATETIME").Value, "dd/MM/yyyy")
                lblTime1.Text = Format(myRecordSet.Fields.Item("cADATETIME").Value, "HH:mm")
                lblUpdateBy.Text = myRecordSet.Fields.Item("FORENAMEUP").Value + " " + myRecordSet.Fields.Item("SURNAMEUP").Value
                lblDate2.Text = Format(myRecordSet.Fields.Item("cLDATETIME").Value, "dd/MM/yyyy")
                lblTime2.Text = Format(myRecordSet.Fields.Item("cLDATETIME").Value, "HH:mm")
                lblADDSYSID.Text = FixNull(myRecordSet.Fields.Item("cADDSYSID").Value)

                chkExcludeMail.Checked = FixNullBool(myRecordSet.Fields.Item("EXCLUDEMAIL").Value)
                cbForce.Checked = FixNullBool(myRecordSet.Fields.Item("FORCEROUTE").Value)

                ' Shows the count of all customers with SYSID>0, not anything specific to the
                ' current record.
                lblCustCount.Text = "Customer Records (" & CondRecordCount(myDad, "s3CUSTOMER", "SYSID>0").ToString + ")"

                ' More than one row means the address join matched several addresses. For example,
                ' 3 addresses give 3 rows, so the panel is shown and PopMoreAddresses lists all
                ' three.
                If myRecordSet.RecordCount > 1 Then
                    pMoreCusts.Visible = True
                    PopMoreAddresses()
                Else
                    pMoreCusts.Visible = False
                End If

            End If
            ' The recordset is closed before the variable is reassigned further down; Finally then
            ' checks the state of the newer object.
            myRecordSet.Close()

            'LOOKAT CUSTOMER TASKS
            '*****************************

            TextEdit1.Text = ""
            ' Both panels are made visible for every load, whether or not any tasks or roles
            ' exist.
            pnlContTxtBox.Visible = True
            pnlCntGrid.Visible = True

            ' Counts agtaskassign rows whose iCustID matches the SYSID of the customer with this
            ' number. A count of 2 gives "This customer has 2 tasks assigned to them."; a count of
            ' 0 leaves the text empty.
            Dim TaskCount As Integer = numFound("agtaskassign, s3customer", "iCustID", "sysid = icustid and customerno = " & lblCUSTNO.Text)
            If TaskCount > 0 Then
                TextEdit1.Text = "This customer has " & TaskCount & " tasks assigned to them."
            End If


            'LOOKAT CUSTOMER JOBROLE STAFF
            '***********************************
            myRecordSet = New Recordset
            ' The job roles are read through an OleDb adapter on myOleConnection rather than
            ' ADODB, so the result can bind directly to the grid as a DataTable.
            Dim ds As New DataSet
            Dim myQuery As String = "select sysjobroles, sjobrole as [Job Role], forename + ' ' + surname as [Assigned To] from agcuststaffassign ca, " _
                            & "s3staff s, agjobroles j, s3customer c where "
            myQuery += "s.SysID = ca.StaffID and j.sysjobRoles = ca.iRoleID and c.sysID = iCustID and c.customerno = " & lblCUSTNO.Text

            Dim da As New OleDb.OleDbDataAdapter(myQuery, myDad.myOleConnection)

            da.Fill(ds, "Roles")

            grdRoles.DataSource = ds.Tables("Roles")
            ' Hides the first column, sysjobroles, leaving only the role and the assigned staff
            ' name visible.
            GridView1.Columns(0).Visible = False

            If ds.Tables("Roles").Rows.Count > 0 Then

                grdRoles.Visible = True
                ' This is appended after the task line, so when there are no tasks the text begins
                ' with a blank line.
                TextEdit1.Text = TextEdit1.Text & Environment.NewLine & "There are " & ds.Tables("Roles").Rows.Count & " roles assigned to that customer." & Environment.NewLine & "They are listed below."
            Else

                TextEdit1.Text = TextEdit1.Text & Environment.NewLine & "There are no roles assigned to that customer."

            End If


        Catch ex As Exception
            ' A single generic message covers every failure in this method; fields filled before
            ' the failure keep their new values.
            cMsgBoxOK("Ok", "Error Retrieving Customer Details.", "Error", False, False)
        Finally
            ' Closes the recordset only if it is still open, whether the method ended normally or
            ' through the Catch block.
            If myRecordSet.State = ObjectStateEnum.adStateOpen Then myRecordSet.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Returns COUNT(field) over tbl, adding a WHERE only when clause is non-empty. tbl may be a
    ''' comma-separated table list, in which case clause supplies the join condition. COUNT of a
    ''' column skips nulls. The command uses myOleConnection as it is, and ExecuteScalar needs that
    ''' connection to be open.
    ''' </summary>
    Function numFound(ByVal tbl As String, ByVal field As String, ByVal clause As String) As Integer

        Dim cmd As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim cnt As Integer

        If clause.Length = 0 Then
            strSQL = "SELECT COUNT(" + field + ") as numFound FROM " + tbl
        Else
            strSQL = "SELECT COUNT(" + field + ") as numFound FROM " + tbl & " WHERE " & clause
        End If

        cmd.Connection = myDad.myOleConnection
        cmd.CommandType = CommandType.Text
        cmd.CommandText = strSQL

        ' ExecuteScalar returns an Object, which is converted implicitly to Integer here.
        cnt = cmd.ExecuteScalar()

        Return cnt


    End Function

    ''' <summary>
    ''' Lists every address row for the customer in lblSYSID, showing each row's SYSID and its
    ''' address type.
    ''' </summary>
    Private Sub PopMoreAddresses()

        Dim i As Short
        Dim myAddType As String = ""
        Dim CounterRecordSet As New Recordset

        Dim myDescQuery As String = "SELECT * FROM s3CUSTOMERADDRESSES WHERE " _
        & "CUSTOMERID='" & lblSYSID.Text & "'"
        CounterRecordSet.Open(myDescQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        If CounterRecordSet.RecordCount > 0 Then
            CounterRecordSet.MoveFirst()
            ' The list is cleared only when rows exist; if none are found, the previous entries
            ' stay.
            lviewMoreAddresses.Items.Clear()

            ' Steps through the rows with MoveNext exactly RecordCount times, using a Short
            ' counter.
            For i = 1 To CounterRecordSet.RecordCount
                myAddType = ""
                ' The three checks run in order and the last match wins. An address flagged both
                ' INVOICE and HEADOFFICE shows as "HEAD OFFICE", and one with no flag set shows an
                ' empty type.
                If CounterRecordSet.Fields.Item("INVOICE").Value = "Y" Then myAddType = "INVOICE"
                If CounterRecordSet.Fields.Item("DELIVERY").Value = "Y" Then myAddType = "DELIVERY"
                If CounterRecordSet.Fields.Item("HEADOFFICE").Value = "Y" Then myAddType = "HEAD OFFICE"
                Dim NumberID As Long = CounterRecordSet.Fields.Item("SYSID").Value
                Dim thisAddress As New ListViewItem(CStr(NumberID))
                thisAddress.SubItems.Add(myAddType)
                lviewMoreAddresses.Items.AddRange(New ListViewItem() {thisAddress})
                CounterRecordSet.MoveNext()
            Next
        End If
        CounterRecordSet.Close()

    End Sub
    ''' <summary>
    ''' Moves to the smallest CUSTOMERNO above the current one; if the current number is 105 and 106
    ''' does not exist, 107 is chosen. On the last customer no row is found, the labels stay
    ''' unchanged, and UpdateDetails reloads the same customer.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        Dim myRecordSet As New Recordset
        Dim myQuery As String

        myQuery = "SELECT TOP 1 * FROM s3CUSTOMER WHERE CUSTOMERNO >" & lblCUSTNO.Text & " ORDER BY CUSTOMERNO ASC"

        myRecordSet.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If myRecordSet.RecordCount > 0 Then
            myRecordSet.MoveFirst()

            lblSYSID.Text = myRecordSet.Fields.Item("SYSID").Value
            lblCUSTNO.Text = myRecordSet.Fields.Item("CUSTOMERNO").Value
            myCurrentRecNo = lblSYSID.Text
        End If
        ' Update is enabled after every move, even when no further record was found.
        btnUpdate.Enabled = True
        myRecordSet.Close()
        UpdateDetails()
    End Sub

    ''' <summary>
    ''' Mirrors btnNext_Click: takes the largest CUSTOMERNO below the current one by sorting
    ''' descending, and on the first customer it reloads the same record.
    ''' </summary>
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click

        Dim myRecordSet As New Recordset
        Dim myQuery As String

        myQuery = "SELECT TOP 1 * FROM s3CUSTOMER WHERE CUSTOMERNO <" & lblCUSTNO.Text & " ORDER BY CUSTOMERNO DESC"

        myRecordSet.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If myRecordSet.RecordCount > 0 Then
            myRecordSet.MoveFirst()

            lblSYSID.Text = myRecordSet.Fields.Item("SYSID").Value
            lblCUSTNO.Text = myRecordSet.Fields.Item("CUSTOMERNO").Value
            myCurrentRecNo = lblSYSID.Text

        End If
        btnUpdate.Enabled = True
        myRecordSet.Close()
        UpdateDetails()

    End Sub
    ''' <summary>
    ''' Searches s3CUSTOMER by NAME only, whatever cboxFindBy shows. If the text contains any %, the
    ''' box is cleared and nothing else happens, so the list and count keep their old values.
    ''' Otherwise "Smi" becomes the prefix pattern "Smi%", or "%Smi%" when fuzzy matching is ticked.
    ''' </summary>
    Private Sub PopCustNameList()

        Dim myRecordSet As New Recordset
        Dim myWildCard As Boolean = False
        Dim i As Integer
        Dim myQuery As String = ""
        Dim mySearchName As String = ""

        'Check to see if there are any wild characters in the find string

        For i = 1 To Len(txtFind.Text)
            If Mid(txtFind.Text, i, 1) = "%" Then
                myWildCard = True
            End If
        Next

        If myWildCard = True Then
            mySearchName = ""
            txtFind.Text = ""
        Else
            mySearchName = txtFind.Text

            'We haven't found any wildcard characters
            'so we can go ahead and open the recordset

            Dim myPattern As String
            If cboxFuzzy.CheckState = CheckState.Checked Then
                myPattern = "%" & mySearchName & "%"
            Else
                myPattern = mySearchName & "%"
            End If
            myQuery = "SELECT * FROM s3CUSTOMER WHERE NAME LIKE ? ORDER BY CustomerNo ASC"

            Dim mySearchCommand As New ADODB.Command
            mySearchCommand.ActiveConnection = myDad.myConnection
            mySearchCommand.CommandType = CommandTypeEnum.adCmdText
            mySearchCommand.CommandText = myQuery
            ' The pattern is bound as a parameter sized to its length, with a minimum of 1;
            ' "%Smi%" gives size 5.
            mySearchCommand.Parameters.Append(mySearchCommand.CreateParameter("NAME", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Max(1, Len(myPattern)), myPattern))

            myRecordSet.Open(mySearchCommand, Type.Missing, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            lviewCustNames.Items.Clear()

            If myRecordSet.RecordCount > 0 Then

                ' The count label and the list reflect the same recordset, so both show the same
                ' number of matches.
                lblRecCount.Text = "Customers Found (" & myRecordSet.RecordCount.ToString + ")"
                myRecordSet.MoveFirst()

                For i = 1 To myRecordSet.RecordCount

                    ' Each row shows SYSID in the first column, followed by the customer number
                    ' and the name as subitems.
                    Dim myDocID As Long = myRecordSet.Fields.Item("SYSID").Value
                    Dim thisAddress As New ListViewItem(CStr(myDocID))
                    thisAddress.SubItems.Add(myRecordSet.Fields.Item("CUSTOMERNO").Value)
                    thisAddress.SubItems.Add(myRecordSet.Fields.Item("NAME").Value)
                    lviewCustNames.Items.AddRange(New ListViewItem() {thisAddress})
                    myRecordSet.MoveNext()

                Next
            Else
                lblRecCount.Text = "Customers Found (0)"

            End If
            myRecordSet.Close()

        End If

    End Sub

    ''' <summary>
    ''' Changing the search field clears the search text, and the fuzzy option is shown only for
    ''' "Customer Name".
    ''' </summary>
    Private Sub cboxFindBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxFindBy.SelectedIndexChanged

        txtFind.Text = ""
        If cboxFindBy.Text = "Customer Name" Then
            cboxFuzzy.Visible = True
        Else
            cboxFuzzy.Visible = False
        End If

    End Sub

    Private Sub txtFind_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFind.KeyPress

        ' Key code 13 is Enter, which runs the search only when the box is not empty.
        If CDbl(Asc(e.KeyChar).ToString) = 13 Then
            If txtFind.Text <> "" Then
                PopCustNameList()

            End If
        End If

    End Sub

    Private Sub cboxFindBy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxFindBy.KeyDown

        ' Marks every key as handled, so keyboard input is not processed by this combo box and the
        ' selection is changed with the mouse.
        e.Handled = True

    End Sub

    Private Sub cboxFindBy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxFindBy.KeyPress
        ' Also blocks typed characters, matching the KeyDown handler above.
        e.Handled = True
    End Sub


    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Runs the same search as pressing Enter, with the same check for empty text.
        If txtFind.Text <> "" Then
            PopCustNameList()
        End If

    End Sub

    Private Sub cboxStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxStatus.DropDown
        ' PopCustStatus runs again each time the list opens, not only once in FormStart.
        PopCustStatus(cboxStatus)

    End Sub

End Class
