' Loads the delivery details of the current sales order into the form's delivery fields.
' GetDelInfo first looks for a delivery address linked to the order itself through its DELADDID.
' If none is found, it falls back to the address marked for delivery on the customer that the
' order's DELID points to. Both paths fill the same text boxes and labels, and lblDELADDID records
' which path supplied them.
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Data.SqlClient

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Reads the order identified by the form's iOrdNo over myDad.myConnection and fills
    ''' txtCustRefDel, lblDELID, lblDELADDID, txtCompanyName and txtDelDetails. Fields left
    ''' untouched by a query that finds no row keep their previous contents.
    ''' </summary>
    Private Sub GetDelInfo()
        Dim myRS As New ADODB.Recordset
        Try
            Dim sSQL As String = ""
            Dim sDetails As String
            ' The order number becomes whole-number text before it is put into the SQL, so an
            ' iOrdNo of 1234 gives "WHERE (s3ORDERS.SYSID = 1234)".
            Dim sOrdNo As String = CLng(iOrdNo).ToString()
            sSQL = ""
            sSQL = "SELECT s3ORDERS.SYSID, s3ORDERS.CUSTID, s3ORDERS.USERID, s3ORDERS.DELID, s3ORDERS.ORDDATE, s3ORDERS.ORDSTATUS, " & _
                    "s3ORDERS.ORDPROGRESS, s3ORDERS.ORDTYPE, s3ORDERS.AMENDPERIOD, s3ORDERS.SALESOUTLET, s3ORDERS.LASTUPDATE, " & _
            "s3ORDERS.LASTUSER, s3ORDERS.LASTTIME, s3ORDERS.LINKORDER, s3ORDERS.LEGACYNO, s3CUSTOMER.NAME, s3CUSTOMERADDRESSES.*, s3ORDERS.DELADDID AS ORDDELADDID FROM s3CUSTOMERADDRESSES LEFT OUTER JOIN s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID LEFT OUTER JOIN s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID WHERE (s3ORDERS.SYSID = " & sOrdNo & ")"
            ' A keyset cursor makes RecordCount report the real number of rows; a forward-only
            ' cursor would report -1 and the test below would fail.
            myRS.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If myRS.RecordCount > 0 Then
                ' Only the first returned row is read. DELID, ORDDELADDID and NAME are assigned
                ' without FixNull, so a null in any of them raises an exception and ends in the
                ' Catch.
                txtCustRefDel.Text = myRS.Fields("DELID").Value
                lblDELID.Text = myRS.Fields("DELID").Value
                ' Here the label takes the address id stored on the order, unlike the fallback
                ' path, which writes "0".
                lblDELADDID.Text = myRS.Fields("ORDDELADDID").Value
                txtCompanyName.Text = myRS.Fields("NAME").Value
                sDetails = ""
                ' Builds a multi-line block: contact name on one line, then each address part,
                ' postcode, phone numbers and email on lines of their own; FixNull keeps empty
                ' columns from breaking the concatenation.
                sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("CONTACTTITLE").Value) & " " & _
                s3GBCode.FixNull(myRS.Fields("CONTACTFORENAME").Value) & " " & _
                s3GBCode.FixNull(myRS.Fields("CONTACTSURNAME").Value) & vbNewLine
                sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("ADDRESS1").Value) & vbNewLine
                sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("ADDRESS2").Value) & vbNewLine
                sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("ADDRESS3").Value) & vbNewLine
                sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("ADDRESS4").Value) & vbNewLine
                sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("ADDRESS5").Value) & vbNewLine
                sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("POSTCODE").Value) & vbNewLine
                sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("TELNO").Value) & vbNewLine
                sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("MOBILE").Value) & vbNewLine
                sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("FAX").Value) & vbNewLine
                ' Email is added without a trailing newline so the block does not end in a blank
                ' line.
                sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("EMAIL").Value)
                txtDelDetails.Text = sDetails
            Else
                ' The recordset must be closed before it is opened again with the second query,
                ' since ADO will not open a recordset that is already open.
                myRS.Close()
                ' The fallback query joins the DELID customer to that customer's addresses with
                ' DELIVERY = 'Y'. A customer with several such addresses returns several rows, and
                ' the first is used.
                sSQL = "SELECT s3ORDERS.SYSID, s3ORDERS.CUSTID, s3ORDERS.USERID, s3ORDERS.DELID, s3ORDERS.ORDDATE, s3ORDERS.ORDSTATUS, " & _
                        "s3ORDERS.ORDPROGRESS, s3ORDERS.ORDTYPE, s3ORDERS.AMENDPERIOD, s3ORDERS.SALESOUTLET, s3ORDERS.LASTUPDATE, " & _
                "s3ORDERS.LASTUSER, s3ORDERS.LASTTIME, s3ORDERS.LINKORDER, s3ORDERS.LEGACYNO, s3CUSTOMER.NAME, s3CUSTOMERADDRESSES.* FROM s3ORDERS LEFT OUTER JOIN s3CUSTOMER ON s3ORDERS.DELID = s3CUSTOMER.SYSID LEFT OUTER JOIN s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID WHERE (s3ORDERS.SYSID = " & sOrdNo & ") AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y')"
                myRS.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                If myRS.RecordCount > 0 Then
                    txtCustRefDel.Text = myRS.Fields("DELID").Value
                    lblDELID.Text = myRS.Fields("DELID").Value
                    ' "0" marks that no order-specific delivery address was found.
                    lblDELADDID.Text = "0"
                    txtCompanyName.Text = myRS.Fields("NAME").Value
                    sDetails = ""
                    sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("CONTACTTITLE").Value) & " " & _
                    s3GBCode.FixNull(myRS.Fields("CONTACTFORENAME").Value) & " " & _
                    s3GBCode.FixNull(myRS.Fields("CONTACTSURNAME").Value) & vbNewLine
                    sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("ADDRESS1").Value) & vbNewLine
                    sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("ADDRESS2").Value) & vbNewLine
                    sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("ADDRESS3").Value) & vbNewLine
                    sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("ADDRESS4").Value) & vbNewLine
                    sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("ADDRESS5").Value) & vbNewLine
                    sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("POSTCODE").Value) & vbNewLine
                    sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("TELNO").Value) & vbNewLine
                    sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("MOBILE").Value) & vbNewLine
                    sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("FAX").Value) & vbNewLine
                    sDetails = sDetails & s3GBCode.FixNull(myRS.Fields("EMAIL").Value)
                    txtDelDetails.Text = sDetails
                End If
            End If
            ' Closes whichever query was opened last. After an exception the Finally closes it.
            myRS.Close()
        Catch ex As Exception
            ' Any failure in the queries or field reads ends here with a generic message, and the
            ' Finally still closes the recordset.
            s3GBCode.cMsgBoxOK("Ok", "There was an Error retrieving the Delivery Information.", "Error", False, False)
        Finally
            ' Checking State avoids a second Close after the normal path has already closed the
            ' recordset.
            If myRS.State = ADODB.ObjectStateEnum.adStateOpen Then myRS.Close()
        End Try
    End Sub
End Class
