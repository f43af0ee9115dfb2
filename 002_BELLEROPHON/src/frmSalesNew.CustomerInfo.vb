' Loads an order's customer, pricing flags, audit details and delivery address from the database
' into this form. GetCustInfo reads the order with its customer, non-delivery address and sales
' outlet. It calls GetCustomerType, which derives the type code and sets bCalcPrices,
' bUseOutletDisc and iOutletID, and then calls GetUserUpdateInfo for the added-by and
' last-modified fields. GetDelInfo fills the delivery panel on its own. Every query is keyed on
' iOrdNo and opened as a static recordset on myDad.myConnection, so RecordCount gives a real
' count.
Imports ADODB

Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by GetCustomerType: True when the customer's type code matches an entry in
    ''' sSalesUseOutletDisc, otherwise False.
    ''' </summary>
    Private bUseOutletDisc As Boolean
    ''' <summary>
    ''' SYSID of the customer record whose CUSTOMERNO equals the linked outlet's CUSTOMERNO;
    ''' GetCustomerType sets it to 0 whenever bUseOutletDisc is False.
    ''' </summary>
    Private iOutletID As Long
    ''' <summary>
    ''' Comma-separated type codes. It must hold a string before GetCustInfo runs, because
    ''' GetCustomerType calls Split on it and a Nothing value would end in GetCustInfo's error
    ''' message.
    ''' </summary>
    Private sSalesCalcCusts As String
    ''' <summary>
    ''' Comma-separated type codes for which the outlet discount is used; the same must-be-set rule
    ''' as sSalesCalcCusts applies.
    ''' </summary>
    Private sSalesUseOutletDisc As String

    ''' <summary>
    ''' Billing contact and address boxes filled by GetCustInfo from the customer's DELIVERY = 'N'
    ''' address row.
    ''' </summary>
    Friend WithEvents txtCustEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtCustFaxNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCustMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCustTelNo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the order's SALESOUTLET id as text, alongside the outlet name shown in txtOutlet.
    ''' </summary>
    Friend WithEvents lblOUTLETID As System.Windows.Forms.Label
    Friend WithEvents txtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCustName As System.Windows.Forms.TextBox
    Friend WithEvents txtContactForename As System.Windows.Forms.TextBox
    Friend WithEvents txtContactSurname As System.Windows.Forms.TextBox
    Friend WithEvents txtProperty As System.Windows.Forms.TextBox
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtLocality As System.Windows.Forms.TextBox
    Friend WithEvents txtTown As System.Windows.Forms.TextBox
    Friend WithEvents txtCounty As System.Windows.Forms.TextBox
    Friend WithEvents txtPostCode As System.Windows.Forms.TextBox

#Region "Customers"

    ''' <summary>
    ''' The DELIVERY = 'N' test sits in the WHERE clause on the outer-joined address table, so an
    ''' order whose customer has no such address returns no rows and takes the reset branch. Only
    ''' the first row is read if several match.
    ''' </summary>
    Private Sub GetCustInfo()
        Dim myRs As New Recordset
        Try
            Dim mySQL As String = ""

            mySQL = ""
            mySQL = "SELECT s3ORDERS.SYSID, s3ORDERS.CUSTID, s3ORDERS.USERID, s3ORDERS.DELID, " & _
 "s3ORDERS.ORDDATE, s3ORDERS.ORDSTATUS, s3ORDERS.ORDPROGRESS, s3ORDERS.ORDTYPE, " & _
 "s3ORDERS.AMENDPERIOD, s3ORDERS.SALESOUTLET, s3ORDERS.LASTUPDATE, s3ORDERS.LASTUSER, " & _
 "s3ORDERS.LASTTIME, s3ORDERS.LINKORDER, s3ORDERS.LEGACYNO, s3CUSTOMER.NAME, " & _
 "s3CUSTOMER.CUSTOMERNO, s3CUSTOMERADDRESSES.*, s3SALESOUTLETS.NAME AS OUTLET, " & _
 "s3SALESOUTLETS.DISCOUNT, s3CUSTOMER.TYPE, ISNULL(s3CUSTOMER.VATABLE,'False') AS VATABLE FROM s3SALESOUTLETS " & _
 "RIGHT OUTER JOIN s3ORDERS ON s3SALESOUTLETS.SYSID = s3ORDERS.SALESOUTLET LEFT OUTER JOIN " & _
 "s3CUSTOMERADDRESSES RIGHT OUTER JOIN s3CUSTOMER ON " & _
 "s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID " & _
 "WHERE (s3ORDERS.SYSID = " & CLng(iOrdNo) & ") AND (s3CUSTOMERADDRESSES.DELIVERY = 'N')"

            myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            If myRs.RecordCount > 0 Then

                ' Runs first because GetCustomerType also sets bCalcPrices, bUseOutletDisc and
                ' iOutletID as side effects of finding the type code.
                lblCustType.Text = GetCustomerType(myRs.Fields("CUSTID").Value.ToString)
                iCustTypeID = FixNullInt(myRs.Fields("TYPE").Value)

                ' CUSTID goes both to the visible reference box and to lblCUSTID, which holds "0"
                ' when no row is found.
                txtCustRefNo.Text = myRs.Fields("CUSTID").Value
                txtCustNo.Text = myRs.Fields("CUSTOMERNO").Value
                txtOutlet.Text = FixNull(myRs.Fields("OUTLET").Value)
                lblCUSTID.Text = myRs.Fields("CUSTID").Value
                lblOUTLETID.Text = FixNull(myRs.Fields("SALESOUTLET").Value)
                ' Outlet discount is kept as label text, so it reads "0" in the no-row branch as
                ' well.
                lblOutletDisc.Text = FixNullDbl(myRs.Fields("DISCOUNT").Value)

                txtCustName.Text = myRs.Fields("NAME").Value
                cboxContactTitle.Text = FixNull(myRs.Fields("CONTACTTITLE").Value)
                txtContactForename.Text = FixNull(myRs.Fields("CONTACTFORENAME").Value)
                txtContactSurname.Text = FixNull(myRs.Fields("CONTACTSURNAME").Value)
                txtProperty.Text = FixNull(myRs.Fields("ADDRESS1").Value)
                txtStreet.Text = FixNull(myRs.Fields("ADDRESS2").Value)
                txtLocality.Text = FixNull(myRs.Fields("ADDRESS3").Value)
                txtTown.Text = FixNull(myRs.Fields("ADDRESS4").Value)
                txtCounty.Text = FixNull(myRs.Fields("ADDRESS5").Value)
                txtPostCode.Text = FixNull(myRs.Fields("POSTCODE").Value)
                txtCustTelNo.Text = FixNull(myRs.Fields("TELNO").Value)
                txtCustMobileNo.Text = FixNull(myRs.Fields("MOBILE").Value)
                txtCustFaxNo.Text = FixNull(myRs.Fields("FAX").Value)
                txtCustEmail.Text = FixNull(myRs.Fields("EMAIL").Value)
                ' The SQL wraps VATABLE in ISNULL(...,'False'), so a customer with a null flag is
                ' treated as not VAT-able here.
                If myRs.Fields("VATABLE").Value = True Then
                    bCalcVAT = True
                Else
                    bCalcVAT = False
                End If
            Else
                'not there at all
                lblCUSTID.Text = "0"
                lblOutletDisc.Text = "0"
                lblCustType.Text = ""
                iCustTypeID = 0
                bCalcVAT = True
            End If

            myRs.Close()
            ' Runs only after a successful read. GetUserUpdateInfo has no handler of its own, so
            ' its errors also land in this Catch.
            GetUserUpdateInfo()
        Catch ex As Exception
            ' The recordset may fail before Open or after Close, so it is closed only if still
            ' open.
            If myRs.State <> ADODB.ObjectStateEnum.adStateClosed Then myRs.Close()
            cMsgBoxOK("Ok", "There was an Error retrieving the Customer Information.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the order customer's type code. When that code is "E", it returns the type code of
    ''' the customer's retail outlet instead. For example, customer code "E" with outlet type "R"
    ''' returns "R", and "R" is then the value checked against both lists.
    ''' </summary>
    Private Function GetCustomerType(ByVal myCustID As String) As String
        Dim mystring As String = ""
        Dim mySQL As String = ""
        Dim myRs As New Recordset
        Dim myCompString() As String
        Dim myUlString() As String

        mystring = ""
        ' s3CUSTOMER_1 is the order's customer. It joins to its RETAILOUTLET sales outlet and that
        ' outlet's type, and s3CUSTOMER is the record sharing the outlet's CUSTOMERNO, exposed as
        ' OUTLETCUSTID.
        mySQL = "SELECT s3CUSTOMERTYPES_1.CODE, s3CUSTOMERTYPES_1.DESCRIPTION, s3SALESOUTLETS.NAME AS OUTLET, " & _
"s3CUSTOMERTYPES.CODE AS OUTLETTYPE, s3CUSTOMERTYPES.DESCRIPTION AS OUTLETNAME, " & _
"s3CUSTOMER.SYSID AS OUTLETCUSTID FROM s3CUSTOMER RIGHT OUTER JOIN s3SALESOUTLETS ON s3CUSTOMER.CUSTOMERNO = s3SALESOUTLETS.CUSTOMERNO LEFT OUTER JOIN " & _
"s3CUSTOMERTYPES ON s3SALESOUTLETS.TYPE = s3CUSTOMERTYPES.SYSID RIGHT OUTER JOIN " & _
                      "s3CUSTOMER AS s3CUSTOMER_1 ON s3SALESOUTLETS.SYSID = s3CUSTOMER_1.RETAILOUTLET LEFT OUTER JOIN " & _
                      "s3CUSTOMERTYPES AS s3CUSTOMERTYPES_1 ON s3CUSTOMER_1.TYPE = s3CUSTOMERTYPES_1.SYSID " & _
"WHERE s3CUSTOMER_1.SYSID =" & CLng(myCustID)

        myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        ' With no row the code stays "", and that empty code is still checked against both lists
        ' below.
        If myRs.RecordCount > 0 Then
            If FixNull(myRs.Fields("CODE").Value) <> "E" Then
                mystring = FixNull(myRs.Fields("CODE").Value)
            Else
                mystring = FixNull(myRs.Fields("OUTLETTYPE").Value)
            End If
        Else
            bCalcPrices = True
        End If

        Dim myDelims() As Char = {","c}

        ' Splitting "T,W" on commas gives {"T","W"}. If CompareSplitString reports the code "W" as
        ' matching, bCalcPrices becomes False; any non-matching code sets it True.
        myCompString = sSalesCalcCusts.Split(myDelims)
        If CompareSplitString(myCompString, mystring) = True Then
            bCalcPrices = False
        Else
            bCalcPrices = True
        End If

        ' Same check against the outlet-discount list. On a match iOutletID is read from the same
        ' first row, so the outlet's customer id and the type code come from one record.
        myUlString = sSalesUseOutletDisc.Split(myDelims)
        If CompareSplitString(myUlString, mystring) = True Then
            bUseOutletDisc = True
            iOutletID = FixNullInt(myRs.Fields("OUTLETCUSTID").Value)
        Else
            bUseOutletDisc = False
            iOutletID = 0
        End If

        myRs.Close()
        Return mystring
    End Function

    ''' <summary>
    ''' Fills the added-by and last-modified boxes. The added-by name comes from
    ''' s3ORDERINFO.sUSERADD joined to staff, while the date shown beside it is the order's ORDDATE.
    ''' </summary>
    Private Sub GetUserUpdateInfo()
        Dim myRs As New Recordset
        Dim mySQL As String = ""

        mySQL = "SELECT s3STAFF_1.FORENAME AS ADDFORENAME, s3STAFF_1.SURNAME AS ADDSURNAME, " & _
"s3ORDERINFO.sUSERDATE AS ADDDATE, s3ORDERS.ORDDATE, s3STAFF.FORENAME AS LMFORENAME, " & _
"s3STAFF.SURNAME AS LMSURNAME, s3ORDERS.LASTUPDATE, s3ORDERS.LASTTIME FROM s3ORDERS LEFT OUTER JOIN " & _
"s3STAFF ON s3ORDERS.LASTUSER = s3STAFF.USERid LEFT OUTER JOIN s3STAFF AS s3STAFF_1 RIGHT OUTER JOIN " & _
"s3ORDERINFO ON s3STAFF_1.USERid = s3ORDERINFO.sUSERADD ON " & _
"s3ORDERS.SYSID = s3ORDERINFO.sORDERID " & _
"WHERE (s3ORDERS.SYSID = " & CLng(iOrdNo) & ")"

        ' Nothing changes when no row is found, so the boxes keep their previous text.
        myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If myRs.RecordCount > 0 Then
            ' Each name half is passed through FixNull before joining with a space.
            txtAddedBy.Text = FixNull(myRs.Fields("ADDFORENAME").Value) & " " & FixNull(myRs.Fields("ADDSURNAME").Value)
            txtAddedByDate.Text = Format(myRs.Fields("ORDDATE").Value, "dd/MM/yyyy HH:mm")
            txtLastModBy.Text = FixNull(myRs.Fields("LMFORENAME").Value) & " " & FixNull(myRs.Fields("LMSURNAME").Value)
            ' Date and time are stored in separate columns, LASTUPDATE and LASTTIME, so each is
            ' formatted separately and joined with a space.
            txtLastModByDate.Text = Format(myRs.Fields("LASTUPDATE").Value, "dd/MM/yyyy") & " " & Format(myRs.Fields("LASTTIME").Value, "HH:mm")
        End If
        ' No Try here; a failure propagates to the caller.
        myRs.Close()
    End Sub

    ''' <summary>
    ''' Fills the delivery panel. It first uses the address whose SYSID is stored in the order's
    ''' DELADDID. If that gives no row, it falls back to the DELIVERY = 'Y' address of the customer
    ''' named by the order's DELID.
    ''' </summary>
    Private Sub GetDelInfo()
        Try

            Dim myRs As New Recordset
            Dim mySQL As String = ""

            mySQL = ""

            mySQL = "SELECT s3ORDERS.SYSID, s3ORDERS.CUSTID, s3ORDERS.USERID, " & _
 "s3ORDERS.DELID, s3ORDERS.ORDDATE, s3ORDERS.ORDSTATUS, s3ORDERS.ORDPROGRESS, " & _
 "s3ORDERS.ORDTYPE, s3ORDERS.AMENDPERIOD, s3ORDERS.SALESOUTLET, s3ORDERS.LASTUPDATE, " & _
 "s3ORDERS.LASTUSER, s3ORDERS.LASTTIME, s3ORDERS.LINKORDER, s3ORDERS.LEGACYNO, s3CUSTOMER.NAME, " & _
 "s3CUSTOMERADDRESSES.*, s3ORDERS.DELADDID AS ORDDELADDID FROM s3CUSTOMERADDRESSES LEFT OUTER JOIN " & _
 "s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID LEFT OUTER JOIN " & _
 "s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID " & _
 "WHERE (s3ORDERS.SYSID = " & CLng(iOrdNo) & ")"

            myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            ' A row here means the order stores its own delivery address id, which is kept in
            ' lblDELADDID.
            If myRs.RecordCount > 0 Then
                txtCustRefDel.Text = myRs.Fields("DELID").Value
                lblDELID.Text = myRs.Fields("DELID").Value
                lblDELADDID.Text = myRs.Fields("ORDDELADDID").Value
                txtCompanyName.Text = myRs.Fields("NAME").Value
                cboxContactTitleDel.Text = FixNull(myRs.Fields("CONTACTTITLE").Value)
                txtContactForenameDel.Text = FixNull(myRs.Fields("CONTACTFORENAME").Value)
                txtContactSurnameDel.Text = FixNull(myRs.Fields("CONTACTSURNAME").Value)
                txtPlot.Text = FixNull(myRs.Fields("ADDRESS1").Value)
                txtSite.Text = FixNull(myRs.Fields("ADDRESS2").Value)
                txtLocalityDel.Text = FixNull(myRs.Fields("ADDRESS3").Value)
                txtTownDel.Text = FixNull(myRs.Fields("ADDRESS4").Value)
                txtCountyDel.Text = FixNull(myRs.Fields("ADDRESS5").Value)
                txtPostCodeDel.Text = FixNull(myRs.Fields("POSTCODE").Value)
                txtTelDel.Text = FixNull(myRs.Fields("TELNO").Value)
                txtMobileDel.Text = FixNull(myRs.Fields("MOBILE").Value)
                txtFaxDel.Text = FixNull(myRs.Fields("FAX").Value)
                txtEmailDel.Text = FixNull(myRs.Fields("EMAIL").Value)
            Else
                ' Closed before reopening, because the same Recordset object is reused for the
                ' fallback query.
                myRs.Close()
                'no order delivery id so we must have to go looking for what has not been done for earlier orders
                'in the 3.0 Version, the order saving doesnt store the answer so we look at the linked info
                'which we dont want to use for live application 
                'we only use it if there is no entry in the D-A-ID field as ithis is where we put the information
                'for live orders while online

                mySQL = "SELECT s3ORDERS.SYSID, s3ORDERS.CUSTID, s3ORDERS.USERID, s3ORDERS.DELID, s3ORDERS.ORDDATE, s3ORDERS.ORDSTATUS, s3ORDERS.ORDPROGRESS, s3ORDERS.ORDTYPE, s3ORDERS.AMENDPERIOD, s3ORDERS.SALESOUTLET, s3ORDERS.LASTUPDATE, " & _
 "s3ORDERS.LASTUSER, s3ORDERS.LASTTIME, s3ORDERS.LINKORDER, s3ORDERS.LEGACYNO, " & _
 "s3CUSTOMER.NAME, s3CUSTOMERADDRESSES.* " & _
 "FROM s3ORDERS LEFT OUTER JOIN s3CUSTOMER ON s3ORDERS.DELID = s3CUSTOMER.SYSID LEFT OUTER JOIN " & _
 "s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID " & _
 "WHERE (s3ORDERS.SYSID = " & CLng(iOrdNo) & ") AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y')"

                myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                If myRs.RecordCount > 0 Then
                    txtCustRefDel.Text = myRs.Fields("DELID").Value
                    lblDELID.Text = myRs.Fields("DELID").Value
                    ' "0" marks that the address came from the fallback lookup rather than from an
                    ' id stored on the order.
                    lblDELADDID.Text = "0"
                    txtCompanyName.Text = myRs.Fields("NAME").Value
                    cboxContactTitleDel.Text = FixNull(myRs.Fields("CONTACTTITLE").Value)
                    txtContactForenameDel.Text = FixNull(myRs.Fields("CONTACTFORENAME").Value)
                    txtContactSurnameDel.Text = FixNull(myRs.Fields("CONTACTSURNAME").Value)
                    txtPlot.Text = FixNull(myRs.Fields("ADDRESS1").Value)
                    txtSite.Text = FixNull(myRs.Fields("ADDRESS2").Value)
                    txtLocalityDel.Text = FixNull(myRs.Fields("ADDRESS3").Value)
                    txtTownDel.Text = FixNull(myRs.Fields("ADDRESS4").Value)
                    txtCountyDel.Text = FixNull(myRs.Fields("ADDRESS5").Value)
                    txtPostCodeDel.Text = FixNull(myRs.Fields("POSTCODE").Value)
                    txtTelDel.Text = FixNull(myRs.Fields("TELNO").Value)
                    txtMobileDel.Text = FixNull(myRs.Fields("MOBILE").Value)
                    txtFaxDel.Text = FixNull(myRs.Fields("FAX").Value)
                    txtEmailDel.Text = FixNull(myRs.Fields("EMAIL").Value)
                End If
            End If
            ' One Close serves both paths: either the first recordset is still open, or the
            ' fallback reopened it.
            myRs.Close()
        Catch ex As Exception
            ' Errors here only show a message; boxes already filled before the failure keep their
            ' values.
            cMsgBoxOK("Ok", "There was an Error retrieving the Delivery Information.", "Error", False, False)
        End Try
    End Sub
#End Region


End Class
