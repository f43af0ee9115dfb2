' Shows one factory order on this form by filling the customer, order-status and delivery fields
' and the items list from the database. ViewFactoryOrderDetail is the entry point: it shows the
' panels, sets the first tab's caption, copies the order number to the clipboard, and then calls
' DisposeTabs, GetOrdDetail and GetOrderItems in that order. GetOrdDetail runs its queries one
' after another, each in its own Try, so a failure in one shows a message and the later ones still
' run. It also stores iCustID, iCustTypeID and lblDelSYSID, and adds or removes the tpExplode tab.
' CalcAssembledUnits works from rows already in lviewItems, so it only gives useful totals after
' those rows are loaded.
Partial Public Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form

    Public Sub ViewFactoryOrderDetail(ByVal myOrderNo As String)
        pOrderNo.Visible = True
        pItems.Visible = True
        tcFactOrders.TabPages(0).Text = "Order No. " & myOrderNo
        Try
            ' Clipboard.SetText throws on an empty string or when the clipboard cannot be opened;
            ' the exception is swallowed so the order still loads.
            System.Windows.Forms.Clipboard.SetText(myOrderNo)
        Catch ex As Exception
        End Try

        ' DisposeTabs runs before GetOrdDetail, so the tpExplode tab that GetOrdDetail may add is
        ' not affected by it.
        Call DisposeTabs()
        Call GetOrdDetail(myOrderNo)
        Call GetOrderItems(False)

    End Sub

    Private Sub CalcAssembledUnits()
        Dim LItem As ListViewItem
        Dim Units As Boolean
        Dim UnitCount As Short = 0
        Dim Assembled As Short = 0
        Dim NotAssembled As Short
        ' The total comes from the form's own myOrderNo field, not from a parameter, so it must
        ' already hold the order being shown.
        Dim Totals As Short = s3GBCode.GetUnitCount(myDad, myOrderNo)
        Try
            For Each LItem In lviewItems.Items
                ' The per-row Try skips a row that has too few subitems or a non-numeric quantity,
                ' rather than ending the whole count.
                Try
                    ' Columns are read by index: 15 is compared with the assembled constant and 16
                    ' must be "1" or "12". Reordering the list view's columns changes which rows
                    ' count.
                    Units = (LItem.SubItems(15).Text >= s3GBCode.cnstASSEMBLED) And (LItem.SubItems(16).Text = "1" Or LItem.SubItems(16).Text = "12")
                    If Units = True Then
                        ' Column 0 is the row's quantity. For example, qualifying rows of 2 and 3
                        ' give Assembled = 5. With Totals = 8 that leaves 3, shown below as "008"
                        ' and "003".
                        Assembled = Assembled + (CType(LItem.SubItems(0).Text, Integer) * 1)
                    End If
                Catch ex As Exception
                End Try
            Next LItem
            NotAssembled = Totals - Assembled
            ' The "000" format pads to three digits. Larger values show all their digits, and a
            ' negative result such as -2 shows as "-002".
            lblTotUnits.Text = "Tot Units : " & Format(Totals, "000")
            lblUnitsLeft.Text = "Units Left to Assemble: " & Format(NotAssembled, "000")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GetOrdDetail(ByVal myOrderNo As String)
        ResetTextBoxs()
        ' Every query below builds its WHERE clause by concatenating myOrderNo, so a non-numeric
        ' value is replaced with "0" before any SQL is built.
        If Not IsNumeric(myOrderNo) Then myOrderNo = "0"
        Dim sSQL As String = ""
        ' rs is reused by the delivery query, so each section must leave it closed.
        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset
        Dim rsOrd As New ADODB.Recordset
        Dim rsItems As New ADODB.Recordset
        Dim rsAdds As New ADODB.Recordset
        Dim rsExpCheck As New ADODB.Recordset

        'LOAD THEN RECORDSET
        Try
            sSQL = "SELECT s3ORDERS.SYSID AS ORDERNO, s3CUSTOMER.CUSTOMERNO, s3CUSTOMER.ACCOUNTNO, s3CUSTOMER.NAME, "
            sSQL = sSQL & "s3CUSTOMERADDRESSES.ADDRESS1, s3CUSTOMERADDRESSES.ADDRESS2, "
            sSQL = sSQL & "s3CUSTOMERADDRESSES.ADDRESS3, s3CUSTOMERADDRESSES.ADDRESS4, "
            sSQL = sSQL & "s3CUSTOMERADDRESSES.ADDRESS5, s3CUSTOMERADDRESSES.POSTCODE, "
            sSQL = sSQL & "s3CUSTOMERADDRESSES.INVOICE, s3CUSTOMERADDRESSES.DELIVERY, s3CUSTOMERADDRESSES.HEADOFFICE, "
            sSQL = sSQL & "s3CUSTOMERTYPES.iFCOL, s3CUSTOMERTYPES.iBCOL, s3CUSTOMERTYPES.sTEXT, "
            sSQL = sSQL & "s3CUSTOMER.SYSID AS CUSTID, s3CUSTOMERTYPES.SYSID AS TYPEID "
            sSQL = sSQL & "FROM s3CUSTOMERTYPES RIGHT OUTER JOIN s3CUSTOMER ON "
            sSQL = sSQL & "s3CUSTOMERTYPES.SYSID = s3CUSTOMER.TYPE LEFT OUTER JOIN s3CUSTOMERADDRESSES ON "
            sSQL = sSQL & "s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID RIGHT OUTER JOIN s3ORDERS ON "
            sSQL = sSQL & "s3CUSTOMER.SYSID = s3ORDERS.CUSTID "
            ' The INVOICE = 'Y' test sits in WHERE, so an order whose customer has no invoice
            ' address returns no row and this section fills nothing.
            sSQL = sSQL & "WHERE (s3ORDERS.SYSID = " & myOrderNo & ") AND (s3CUSTOMERADDRESSES.INVOICE = 'Y')"
            ' A keyset cursor reports a real RecordCount; a forward-only cursor would report -1
            ' and the "> 0" test would skip the fields. When several invoice addresses match, only
            ' the first row is read.
            rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rs.RecordCount > 0 Then
                txtShowroomNo.Text = s3GBCode.FixNull(rs.Fields("CUSTOMERNO").Value)
                txtCustName.Text = s3GBCode.FixNull(rs.Fields("NAME").Value)
                iCustID = rs.Fields("CUSTID").Value
                iCustTypeID = rs.Fields("TYPEID").Value
                Dim sNotes As String = s3GBCode.FixNull(rs.Fields("sTEXT").Value)
                If sNotes <> "" Then
                    txtCustTypeNotes.Text = sNotes
                    Try
                        ' The stored colour integers go through FromArgb; a null or unconvertible
                        ' value falls back to black text or a white background.
                        txtCustTypeNotes.ForeColor = System.Drawing.Color.FromArgb(rs.Fields("iFCOL").Value)
                    Catch ex As Exception
                        txtCustTypeNotes.ForeColor = Drawing.Color.Black
                    End Try
                    Try
                        txtCustTypeNotes.BackColor = System.Drawing.Color.FromArgb(rs.Fields("iBCOL").Value)
                    Catch ex As Exception
                        txtCustTypeNotes.BackColor = Drawing.Color.White
                    End Try
                    txtCustTypeNotes.Visible = True
                Else
                    txtCustTypeNotes.Visible = False
                End If
            End If
            rs.Close()
        Catch ex As Exception
            ' Close throws on a recordset that is already closed, so the state is checked first;
            ' this keeps rs reusable for the delivery query.
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving the Customer Information.", "Error", False, False)
        End Try

        'LOAD THEN RECORDSET FOR ORDERS
        Try
            sSQL = "SELECT s3STAFF.FORENAME AS TAKENBYF, s3STAFF.SURNAME AS TAKENBYS, "
            sSQL = sSQL & "s3ORDERINFO.sREQDELDATE AS REQDELDATE, s3ORDERINFO.sCUSTREF AS CUSTREF, "
            sSQL = sSQL & "s3ORDERINFO.sACTDATE AS ACTDELDATE, s3ORDERINFO.sNOTES AS NOTES, s3ORDERS.SYSID, "
            sSQL = sSQL & "s3ORDERSTATUS.sCODE AS STATUSCODE, s3ORDERSTATUS.sDESCRIPTION AS STATUSDESC, "
            sSQL = sSQL & "s3ORDERPROGRESS.oCODE AS PROGCODE, s3ORDERPROGRESS.oDESCRIPTION AS PROGDESC, s3ORDERS.ORDDATE,"
            sSQL = sSQL & "s3ORDERS.EXPLODED, ISNULL(s3ORDERS.INSTORE,'False') AS ISTORE "
            sSQL = sSQL & "FROM s3ORDERPROGRESS RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERS ON s3ORDERPROGRESS.SYSID = s3ORDERS.ORDPROGRESS LEFT OUTER JOIN "
            sSQL = sSQL & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN "
            sSQL = sSQL & "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN "
            sSQL = sSQL & "s3STAFF ON s3ORDERINFO.sSALES = s3STAFF.SYSID "
            sSQL = sSQL & "WHERE(s3ORDERS.SYSID = " & myOrderNo & ")"
            rsOrd.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rsOrd.RecordCount > 0 Then
                txtOrdDate.Text = s3GBCode.FixNull(rsOrd.Fields("ORDDATE").Value)
                If rsOrd.Fields("ISTORE").Value = True Then
                    lblDef.Visible = True
                Else
                    lblDef.Visible = False
                End If
                ' A null actual delivery date leaves the text empty; the week number is only
                ' worked out when a date was formatted.
                If rsOrd.Fields("ACTDELDATE").Value Is DBNull.Value Then
                    txtActDelDate.Text = ""
                Else
                    txtActDelDate.Text = Format(rsOrd.Fields("ACTDELDATE").Value, "dd/MM/yyyy")
                End If
                If txtActDelDate.Text <> "" Then
                    txtActWkNo.Text = (s3GBCode.WeekNumber(rsOrd.Fields("ACTDELDATE").Value))
                End If
                txtCustRef.Text = s3GBCode.FixNull(rsOrd.Fields("CUSTREF").Value)
                txtOrdStatus.Text = s3GBCode.FixNull(rsOrd.Fields("STATUSCODE").Value) & " (" & s3GBCode.FixNull(rsOrd.Fields("STATUSDESC").Value) & ")"
                txtOrdProgress.Text = s3GBCode.FixNull(rsOrd.Fields("PROGCODE").Value) & " (" & s3GBCode.FixNull(rsOrd.Fields("PROGDESC").Value) & ")"
                txtNotes.Text = s3GBCode.FixNull(rsOrd.Fields("NOTES").Value)
                ' An exploded order disables the explode button and shows the tpExplode tab. Any
                ' other order removes that tab and enables the button again.
                If s3GBCode.FixNullBool(rsOrd.Fields("EXPLODED").Value) = True Then
                    btnExplode.Enabled = False
                    Dim myCVal As Boolean = True
                    ' The tabs are searched by name so tpExplode is added, and its items loaded,
                    ' only once, even when the same order is shown again.
                    For Each myTab As TabPage In Me.tcFactOrders.TabPages
                        If myTab.Name = "tpExplode" Then
                            myCVal = False
                            Exit For
                        End If
                    Next
                    If myCVal = True Then
                        tcFactOrders.TabPages.Add(tpExplode)
                        GetExplodedItems(myOrderNo)
                    End If
                Else
                    For Each myTab As TabPage In Me.tcFactOrders.TabPages
                        ' Exit For straight after Remove is needed because changing TabPages while
                        ' For Each is enumerating it would break the loop.
                        If myTab.Name = "tpExplode" Then tcFactOrders.TabPages.Remove(myTab) : Exit For
                    Next
                    btnExplode.Enabled = True
                End If
            End If
            rsOrd.Close()
        Catch ex As Exception
            If rsOrd.State = ADODB.ObjectStateEnum.adStateOpen Then rsOrd.Close()
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving the Main Order Information.", "Error", False, False)
        End Try

        'LOAD THEN RECORDSET FOR DEFHANDLE AND RANGES CARCS
        Try
            ' This query reads the order's default handle, carcass, range and contact through left
            ' joins from s3ORDERINFO. The joins return the s3ORDERINFO row even when a referenced
            ' record is missing.
            sSQL = "SELECT s3STOCKDESCRIPTION.sOURCODE AS DEFHANDLE, s3COLOURS.cNAME AS DEFCARC, s3COLOURS.cCODE AS DEFCARCCODE, "
            sSQL = sSQL & "s3ORDERINFO.sORDERID, s3RANGES.rRANGENAME AS DEFRANGE, s3STAFF.FORENAME AS CONTACTF, "
            sSQL = sSQL & "s3STAFF.SURNAME AS CONTACTS "
            sSQL = sSQL & "FROM s3ORDERINFO LEFT OUTER JOIN "
            sSQL = sSQL & "s3STAFF ON s3ORDERINFO.sCONTACT = s3STAFF.SYSID LEFT OUTER JOIN "
            sSQL = sSQL & "s3RANGES ON s3ORDERINFO.sDEFRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
            sSQL = sSQL & "s3COLOURS ON s3ORDERINFO.sDEFCARC = s3COLOURS.SYSID LEFT OUTER JOIN "
            sSQL = sSQL & "s3STOCKDESCRIPTION ON s3ORDERINFO.sDEFHANDLE = s3STOCKDESCRIPTION.sSTOCKID "
            sSQL = sSQL & "WHERE(s3ORDERINFO.sORDERID = " & myOrderNo & ")"
            rs1.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rs1.RecordCount > 0 Then
                If (rs1.Fields("DEFCARCCODE").Value Is DBNull.Value) = False Then

                End If
            End If
            rs1.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving the Range/Carcass Information.", "Error", False, False)
        End Try

        'LOAD THEN RECORDSET FOR DELIVERY ADDRESS
        Try
            sSQL = "SELECT s3ORDERS.SYSID AS ORDERNO, s3CUSTOMER.ACCOUNTNO AS CUSTREF, s3CUSTOMER.NAME AS CUSTNAME, "
            sSQL = sSQL & "s3CUSTOMERADDRESSES.ADDRESS1 AS CUSTADD1, s3CUSTOMERADDRESSES.ADDRESS2 AS CUSTADD2, "
            sSQL = sSQL & "s3CUSTOMERADDRESSES.ADDRESS3 AS CUSTADD3, s3CUSTOMERADDRESSES.ADDRESS4 AS CUSTADD4, "
            sSQL = sSQL & "s3CUSTOMERADDRESSES.ADDRESS5 AS CUSTADD5, s3CUSTOMERADDRESSES.POSTCODE AS CUSTPCODE, "
            sSQL = sSQL & "s3CUSTOMERADDRESSES.SYSID "
            sSQL = sSQL & "FROM s3CUSTOMERADDRESSES LEFT OUTER JOIN "
            sSQL = sSQL & "s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID "
            ' The address is reached through s3ORDERS.DELADDID and must be flagged DELIVERY = 'Y'.
            ' The descending SYSID order means the highest-numbered matching row is read if there
            ' are several.
            sSQL = sSQL & "WHERE(s3ORDERS.SYSID = " & myOrderNo & ")  AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y') "
            sSQL = sSQL & "ORDER BY s3CUSTOMERADDRESSES.SYSID DESC"
            rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rs.RecordCount > 0 Then
                ' Text is appended to whatever txtDelName already holds. Empty parts still add
                ' their comma, so parts "A1", "", "A3", "", "" and "PC" give "A1,,A3,,,PC".
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rs.Fields("CUSTADD1").Value) & ","
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rs.Fields("CUSTADD2").Value) & ","
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rs.Fields("CUSTADD3").Value) & ","
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rs.Fields("CUSTADD4").Value) & ","
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rs.Fields("CUSTADD5").Value) & ","
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rs.Fields("CUSTPCODE").Value)
                ' The delivery address id is kept in lblDelSYSID so other code on the form can use
                ' it.
                lblDelSYSID.Text = rs.Fields("SYSID").Value
            End If
            rs.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving the Delivery Information.", "Error", False, False)
        End Try
    End Sub
#Region " Windows Form Designer generated code "

#End Region

End Class
