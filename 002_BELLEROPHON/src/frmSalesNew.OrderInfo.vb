' Loads one order's header details into the sales form and adds that order's item error rows to
' the item list. GetOrderInfo runs three queries keyed on iOrdNo over myDad.myConnection, reusing
' one Recordset, and fills the customer, default, collection, status, order-type and marketing
' boxes. It sets the form-wide flags bOrderLocked and bRecChanges from the status code and the
' user's clearance. It also keeps the default worktop and handle names in form fields and turns
' the returns/collection panels and column 22 of lviewItems on or off. GetItemErrors appends red
' rows to lviewItems from the error table and sets PlanitItemErrors and the remove button; both
' methods read iOrdNo, so it must hold the order id before either is called.
Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtOrdProgress As System.Windows.Forms.TextBox
    Friend WithEvents txtOrdStatus As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Filled by the third query in GetOrderInfo.
    ''' </summary>
    Friend WithEvents txtPaymentMethod As System.Windows.Forms.TextBox

#Region " Variables... "

    ''' <summary>
    ''' True when the loaded order has its sCOLLECTION flag set, false otherwise; set on each
    ''' GetOrderInfo call that finds the order.
    ''' </summary>
    Dim bReturnsOrder As Boolean

    ''' <summary>
    ''' These three hold the text also shown in the default worktop, door handle and drawer handle
    ''' boxes; GetOrderInfo sets them to an empty string when the order has no such default.
    ''' </summary>
    Dim sOrderWtop As String
    Dim sOrderDoorHandle As String
    Dim sOrderDrawerHandle As String

#End Region

#Region " Get Order Information... "
    ''' <summary>
    ''' Fills the order header from three separate queries; each is opened, read only if it returned
    ''' a row, and closed before the Recordset is reused for the next, because an open Recordset
    ''' cannot be opened again.
    ''' </summary>
    Private Sub GetOrderInfo()
        Dim RsTemp As New ADODB.Recordset
        Try
            Dim sSQL As String = ""
            ' The worktop name comes from a correlated subquery because s3COLOURS is already
            ' joined for the carcass colour (sDEFCARC), and s3STOCKDESCRIPTION is joined twice
            ' under two names, once for the drawer and once for the handle. The right outer joins
            ' to s3ORDERS keep the order row even when it has no s3ORDERINFO row, leaving the info
            ' columns null.
            sSQL = "SELECT (SELECT cNAME from s3COLOURS WHERE SYSID=s3ORDERINFO.sDEFWTOP)as WTOP,s3ORDERS.*,s3ORDERINFO.*, " & _
                            "SALES.FORENAME, SALES.SURNAME, CONTACT.FORENAME AS CFORENAME, CONTACT.SURNAME AS CSURNAME, " & _
                            "s3RANGES.rRANGENAME, s3COLOURS.cNAME, s3STOCKDESCRIPTION_1.sOURCODE AS DEFHANDLE," & _
                            "s3ORDERSTATUS.sDESCRIPTION AS STATUS, s3ORDERPROGRESS.oDESCRIPTION AS PROGRESS, " & _
                            "s3ORDERSTATUS.sCODE AS STATCODE, s3STOCKDESCRIPTION.sOURCODE AS DRAWER " & _
                            "FROM s3STAFF AS SALES RIGHT OUTER JOIN " & _
                            "s3ORDERINFO LEFT OUTER JOIN " & _
                            "s3STOCKDESCRIPTION ON s3ORDERINFO.sDEFDRAWER = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN " & _
                            "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3ORDERINFO.sDEFHANDLE = s3STOCKDESCRIPTION_1.sSTOCKID LEFT OUTER JOIN " & _
                            "s3COLOURS ON s3ORDERINFO.sDEFCARC = s3COLOURS.SYSID LEFT OUTER JOIN " & _
                            "s3RANGES ON s3ORDERINFO.sDEFRANGE = s3RANGES.SYSID LEFT OUTER JOIN " & _
                            "s3STAFF AS CONTACT ON s3ORDERINFO.sCONTACT = CONTACT.SYSID ON SALES.SYSID = s3ORDERINFO.sSALES RIGHT OUTER JOIN " & _
                            "s3ORDERPROGRESS RIGHT OUTER JOIN " & _
                            "s3ORDERS ON s3ORDERPROGRESS.SYSID = s3ORDERS.ORDPROGRESS LEFT OUTER JOIN " & _
                            "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID ON s3ORDERINFO.sORDERID = s3ORDERS.SYSID " & _
                            "WHERE(s3ORDERS.SYSID =" & CLng(iOrdNo) & ")"

            ' Cursor type 1 is a keyset cursor, which gives a real RecordCount; a forward-only
            ' cursor would report -1 and the check below would skip every order.
            RsTemp.Open(sSQL, myDad.myConnection, 1, -1)
            ' When no order matches, none of the boxes or lock flags are touched, so the form
            ' keeps whatever values it held before.
            If RsTemp.RecordCount > 0 Then
                ' Enquiry-type codes ENQ, PORD and HORD leave the order open with customer details
                ' editable. Any other status makes bRecChanges True and locks the order unless
                ' SecClear is 9 or more: a user at 8 gets a locked order, a user at 9 gets an
                ' unlocked one.
                If RsTemp.Fields("STATCODE").Value = "ENQ" Or RsTemp.Fields("STATCODE").Value = "PORD" Or RsTemp.Fields("STATCODE").Value = "HORD" Then
                    bOrderLocked = False    '// Enquiry can have changes all the time...
                    bRecChanges = False     '// Enquiry can have changes all the time...
                Else
                    bRecChanges = True          '// Can't change Customer details on a Live order
                    If myDad.SecClear >= 9 Then '// Can unlock Orders now... (mode 9)
                        bOrderLocked = False    '// CAN change Order
                    Else                        '// Locked Cannot Change Order.
                        bOrderLocked = True     '// Cannot change order
                    End If
                End If

                '// Sales Details...
                If s3GBCode.FixNull(RsTemp.Fields("FORENAME").Value) = "" Then  '// Might be No Salesperson at all
                    txtSalesPerson.Text = ""
                Else
                    txtSalesPerson.Text = s3GBCode.FixNull(RsTemp.Fields("FORENAME").Value) & " " & _
                                        s3GBCode.FixNull(RsTemp.Fields("SURNAME").Value)
                End If
                If s3GBCode.FixNull(RsTemp.Fields("CFORENAME").Value) = "" Then  '// Might be No Contact at all
                    txtContactPerson.Text = ""
                Else
                    txtContactPerson.Text = s3GBCode.FixNull(RsTemp.Fields("CFORENAME").Value) & " " & _
                                            s3GBCode.FixNull(RsTemp.Fields("CSURNAME").Value)
                End If
                '// Dates
                txtDelDate.Text = s3GBCode.FixNull(RsTemp.Fields("sREQDELDATE").Value)
                ' The null check runs on the FixNull result so Format is applied only when a date
                ' is stored, giving day/month/year with two-digit day and month.
                If txtDelDate.Text <> "" Then
                    '//..Change date
                    txtDelDate.Text = Format(RsTemp.Fields("sREQDELDATE").Value, "dd/MM/yyyy")
                End If
                txtCustRef.Text = s3GBCode.FixNull(RsTemp.Fields("sCUSTREF").Value)
                '// Order Defaults
                txtDefRange.Text = s3GBCode.FixNull(RsTemp.Fields("rRANGENAME").Value)
                txtDefCarcass.Text = s3GBCode.FixNull(RsTemp.Fields("cNAME").Value)
                txtDefWorktop.Text = s3GBCode.FixNull(RsTemp.Fields("WTOP").Value)
                sOrderWtop = s3GBCode.FixNull(RsTemp.Fields("WTOP").Value)        '//!! Save in Global to use when adding NEW Items from FrmEditOrderItem
                txtDefHandle.Text = s3GBCode.FixNull(RsTemp.Fields("DEFHANDLE").Value)
                sOrderDoorHandle = s3GBCode.FixNull(RsTemp.Fields("DEFHANDLE").Value)          '//!! Save in Global to use when adding NEW Items from FrmEditOrderItem
                txtDefDrawerHandle.Text = s3GBCode.FixNull(RsTemp.Fields("DRAWER").Value)
                sOrderDrawerHandle = s3GBCode.FixNull(RsTemp.Fields("DRAWER").Value)          '//!! Save in Global to use when adding NEW Items from FrmEditOrderItem
                '// Customer
                txtItemRange.Text = s3GBCode.FixNull(RsTemp.Fields("rRANGENAME").Value)
                txtItemCarcass.Text = s3GBCode.FixNull(RsTemp.Fields("cNAME").Value)
                txtCustBudget.Text = s3GBCode.FixNull(RsTemp.Fields("sBUDGET").Value)
                txtReqAppDate.Text = s3GBCode.FixNull(RsTemp.Fields("sAPPDATE").Value)
                If txtReqAppDate.Text <> "" Then
                    '//..Change date
                    txtReqAppDate.Text = Format(RsTemp.Fields("sAPPDATE").Value, "dd/MM/yyyy")
                End If
                txtReqAppTime.Text = s3GBCode.FixNull(RsTemp.Fields("sAPPTIME").Value)
                txtNotes.Text = s3GBCode.FixNull(RsTemp.Fields("sNOTES").Value)
                txtIntNote.Text = s3GBCode.FixNull(RsTemp.Fields("sNOTES2").Value)
                txtActDelDate.Text = s3GBCode.FixNull(RsTemp.Fields("sACTDATE").Value)
                If txtActDelDate.Text <> "" Then
                    '//..Change date
                    txtActDelDate.Text = Format(RsTemp.Fields("sACTDATE").Value, "dd/MM/yyyy")
                End If

                ' A collection order shows the credit, collection and collect-date panels and
                ' widens column 22 of lviewItems to 65 pixels; the else branch hides them, sets
                ' that column to width 0 and clears every collection field, so reloading a
                ' different order leaves nothing behind.
                If s3GBCode.FixNullBool(RsTemp.Fields("sCOLLECTION").Value) = True Then
                    pCredit.Visible = True
                    bReturnsOrder = True
                    lviewItems.Columns(22).Width = 65
                    pCollection.Visible = True
                    pCollectDate.Visible = True
                    txtCollectDate.Text = s3GBCode.FixNull(RsTemp.Fields("sCOLLECTDATE").Value)
                    chkCollection.Checked = True
                    txtCollectRef.Text = s3GBCode.FixNull(RsTemp.Fields("sCOLLECTREF").Value)

                    '// Collection Address... show custommers address or other
                    If s3GBCode.FixNullInt(RsTemp.Fields("sCOLLECTADDID").Value) = lblDELADDID.Text Then    '// Customers own Address is used
                        rbUseDel.Checked = True
                        pCollectionOther.Visible = False

                        lblCOLLDELID.Text = "0"
                        txtCustCollection.Text = ""

                    Else        '// Other Address

                        rbUseOther.Checked = True
                        pCollectionOther.Visible = True

                        ' For another address, the address's CUSTOMERID is read from
                        ' s3CUSTOMERADDRESSES and then used to read that customer's NAME for
                        ' display.
                        lblCOLLDELID.Text = s3GBCode.FixNullInt(RsTemp.Fields("sCOLLECTADDID").Value)
                        Dim lContact As Long = GetID("CUSTOMERID", "s3CUSTOMERADDRESSES", "SYSID=" & lblCOLLDELID.Text)
                        Dim sContact As String = lContact.ToString
                        txtCustCollection.Text = s3GBCode.FixNull(GetText("s3CUSTOMER", "NAME", "SYSID=" & sContact))
                    End If

                Else    '//Not a Returns Order... sCollection = False... Make sure "Credit" part is not there...
                    pCredit.Visible = False
                    bReturnsOrder = False
                    lviewItems.Columns(22).Width = 0
                    pCollection.Visible = False
                    pCollectDate.Visible = False
                    txtCollectDate.Text = ""
                    chkCollection.Checked = False
                    txtCollectRef.Text = ""
                    txtCustCollection.Text = ""

                End If

                ' Reset to 0 on every load that finds the order.
                lblROUTEID.Text = "0" 'No visible route

                '// Order Status / Progress
                lblORDSTATID.Text = s3GBCode.FixNullInt(RsTemp.Fields("ORDSTATUS").Value)
                ' The in-store checkbox is shown and filled only when the status id equals
                ' cnstLIVEORDER; for any other status it is hidden but keeps its previous checked
                ' state.
                If lblORDSTATID.Text = s3GBCode.cnstLIVEORDER Then
                    chkboxIStore.Visible = True
                    chkboxIStore.Checked = s3GBCode.FixNullBool(RsTemp.Fields("INSTORE").Value)
                Else
                    chkboxIStore.Visible = False
                End If
                txtOrdStatus.Text = s3GBCode.FixNull(RsTemp.Fields("STATUS").Value)
                txtOrdProgress.Text = s3GBCode.FixNull(RsTemp.Fields("PROGRESS").Value)

                txtLinkOrder.Text = s3GBCode.FixNull(RsTemp.Fields("LINKORDER").Value)
            End If
            RsTemp.Close()

            '// !! Retrieve Order Type Information...
            sSQL = "SELECT s3ORDERTYPELEVEL1.lDESC AS LEVEL1, s3ORDERTYPELEVEL2.lDESC AS LEVEL2, " & _
                  "s3ORDERTYPELEVEL3.lDESC AS LEVEL3, s3ORDERTYPELEVEL4.lDESC AS LEVEL4, " & _
                  "s3ORDERTYPELEVEL5.lDESC AS LEVEL5, s3ORDERTYPELEVEL6.lDESC AS LEVEL6, " & _
                  "s3ORDERTYPELEVEL7.lDESC AS LEVEL7, s3ORDERS.SYSID AS ORDERNO, s3ORDERFOCREASONS.fCODE AS FOCCODE1, " & _
                  "s3ORDERFOCREASONS.lDESC AS FOCDESC1, s3ORDERFOCREASONS_1.fCODE AS FOCCODE2, " & _
                  "s3ORDERFOCREASONS_1.lDESC AS FOCDESC2 " & _
                  "FROM s3ORDERTYPE LEFT OUTER JOIN " & _
                  "s3ORDERFOCREASONS AS s3ORDERFOCREASONS_1 ON s3ORDERTYPE.sReason2 = s3ORDERFOCREASONS_1.SYSID LEFT OUTER JOIN " & _
                  "s3ORDERFOCREASONS ON s3ORDERTYPE.sReason1 = s3ORDERFOCREASONS.SYSID RIGHT OUTER JOIN " & _
                  "s3ORDERS ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID LEFT OUTER JOIN " & _
                  "s3ORDERTYPELEVEL7 ON s3ORDERTYPE.sLEVEL7 = s3ORDERTYPELEVEL7.SYSID LEFT OUTER JOIN " & _
                  "s3ORDERTYPELEVEL6 ON s3ORDERTYPE.sLEVEL6 = s3ORDERTYPELEVEL6.SYSID LEFT OUTER JOIN " & _
                  "s3ORDERTYPELEVEL5 ON s3ORDERTYPE.sLEVEL5 = s3ORDERTYPELEVEL5.SYSID LEFT OUTER JOIN " & _
                  "s3ORDERTYPELEVEL4 ON s3ORDERTYPE.sLEVEL4 = s3ORDERTYPELEVEL4.SYSID LEFT OUTER JOIN " & _
                  "s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID LEFT OUTER JOIN " & _
                  "s3ORDERTYPELEVEL2 ON s3ORDERTYPE.sLEVEL2 = s3ORDERTYPELEVEL2.SYSID LEFT OUTER JOIN " & _
                  "s3ORDERTYPELEVEL1 ON s3ORDERTYPE.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID " & _
                  "WHERE(s3ORDERS.SYSID = " & CLng(iOrdNo) & ")"

            ' The order-type query also right-joins s3ORDERS, so an order without an s3ORDERTYPE
            ' row still returns one row whose level and free-of-charge reason columns are null and
            ' end up as empty boxes.
            RsTemp.Open(sSQL, myDad.myConnection, 1, -1)
            If RsTemp.RecordCount > 0 Then
                txtLevel1.Text = s3GBCode.FixNull(RsTemp.Fields("LEVEL1").Value)
                txtLevel2.Text = s3GBCode.FixNull(RsTemp.Fields("LEVEL2").Value)
                txtLevel3.Text = s3GBCode.FixNull(RsTemp.Fields("LEVEL3").Value)
                txtLevel4.Text = s3GBCode.FixNull(RsTemp.Fields("LEVEL4").Value)
                txtLevel5.Text = s3GBCode.FixNull(RsTemp.Fields("LEVEL5").Value)
                txtLevel6.Text = s3GBCode.FixNull(RsTemp.Fields("LEVEL6").Value)
                txtLevel7.Text = s3GBCode.FixNull(RsTemp.Fields("LEVEL7").Value)
                txtFOC1.Text = s3GBCode.FixNull(RsTemp.Fields("FOCDESC1").Value)
                txtFOC2.Text = s3GBCode.FixNull(RsTemp.Fields("FOCDESC2").Value)
            End If
            RsTemp.Close()
            '// Marketing... master/detail
            sSQL = "SELECT s3ORDERS.*,s3ORDERINFO.*, MASTER.SOURCENAME AS MASTER, DETAIL.SOURCENAME AS DETAIL, s3MARKETAGE.sAGEGROUP, ISNULL(agORDERPAYMENTMETHOD.sPAYMENT,'') AS PAYMETHOD " & _
                "FROM s3ORDERINFO LEFT OUTER JOIN agORDERPAYMENTMETHOD ON s3ORDERINFO.SYSORDERPAYMENTMETHOD = agORDERPAYMENTMETHOD.SYSORDERPAYMENTMETHOD LEFT OUTER JOIN s3MARKETLEADS AS DETAIL ON s3ORDERINFO.sSOURCEDETAIL = DETAIL.SYSID LEFT OUTER JOIN s3MARKETLEADS AS MASTER ON s3ORDERINFO.sSOURCEMASTER = MASTER.SYSID LEFT OUTER JOIN s3MARKETAGE ON s3ORDERINFO.sAGE = s3MARKETAGE.SYSID RIGHT OUTER JOIN s3ORDERS ON s3ORDERINFO.sORDERID = s3ORDERS.SYSID " & _
                "WHERE(s3ORDERS.SYSID = " & CLng(iOrdNo) & ")"

            ' The third query supplies the marketing source master and detail names, the age group
            ' and the payment method.
            RsTemp.Open(sSQL, myDad.myConnection, 1, -1)
            If RsTemp.RecordCount > 0 Then
                txtSourceMaster.Text = s3GBCode.FixNull(RsTemp.Fields("MASTER").Value)
                txtSourceDetail.Text = s3GBCode.FixNull(RsTemp.Fields("DETAIL").Value)
                ' ISNULL in the query turns a missing payment method into an empty string, which
                ' is why this field is assigned without FixNull.
                txtPaymentMethod.Text = RsTemp.Fields("PAYMETHOD").Value
                txtCustAge.Text = s3GBCode.FixNull(RsTemp.Fields("sAGEGROUP").Value)
            End If
            RsTemp.Close()

        Catch ex As Exception
            ' Any failure in the three queries lands here; boxes filled before the error keep
            ' their new values, and the Recordset is closed only if it is still open so Close
            ' itself does not throw.
            If RsTemp.State = ADODB.ObjectStateEnum.adStateOpen Then RsTemp.Close()
            s3GBCode.cMsgBoxOK("Ok", "There was an Error retrieving the Order Information.", "Error", False, False)
        End Try
    End Sub
#End Region

#Region " Show Items with Errors on this Order... "
    ''' <summary>
    ''' Appends one red row to lviewItems for each error record of the order, in SYSID order,
    ''' without clearing the rows already in the list.
    ''' </summary>
    Private Sub GetItemErrors()
        Try
            Dim RsTemp As New ADODB.Recordset
            Dim sSQL As String = ""
            ' Itemno is never changed, so each error row's first column shows 0.
            Dim Itemno As Long = 0

            sSQL = "SELECT * FROM s3ORDERDETAILERRORS WHERE eORDERID=" & CLng(iOrdNo) & " ORDER BY SYSID ASC"
            RsTemp.Open(sSQL, myDad.myConnection, 1, -1)
            ' At least one error row sets PlanitItemErrors True and enables the remove button;
            ' none sets both off.
            If RsTemp.RecordCount > 0 Then
                PlanitItemErrors = True
                btnRemoveItemErrors.Enabled = True
                RsTemp.MoveFirst()
                While RsTemp.EOF = False
                    Dim lvItemErr As New ListViewItem(Itemno)
                    lvItemErr.ForeColor = Color.Red
                    lvItemErr.SubItems.Add(s3GBCode.FixNullInt(RsTemp.Fields("eQTY").Value))    'QTY
                    lvItemErr.SubItems.Add(s3GBCode.FixNull(RsTemp.Fields("eOURCODE").Value))   'OURCODE
                    lvItemErr.SubItems.Add(s3GBCode.FixNull(RsTemp.Fields("eDESCRIPTION").Value))  'DESC
                    lvItemErr.SubItems.Add(s3GBCode.FixNull(RsTemp.Fields("eRANGE").Value))     'RANGE
                    lvItemErr.SubItems.Add(s3GBCode.FixNull(RsTemp.Fields("eCARCASS").Value))   'CARCASS
                    lvItemErr.SubItems.Add(s3GBCode.FixNull(RsTemp.Fields("eHANDLE").Value))   'HANDLE
                    lvItemErr.SubItems.Add(s3GBCode.FixNull(RsTemp.Fields("eHANDING").Value))   'HANDING
                    ' The blank and fixed entries keep each value in line with the regular item
                    ' columns: counting the item text as index 0, length lands at SubItems(10),
                    ' the N at SubItems(11) and the error record's SYSID at SubItems(18).
                    lvItemErr.SubItems.Add("")
                    lvItemErr.SubItems.Add("")
                    lvItemErr.SubItems.Add(s3GBCode.FixNullInt(RsTemp.Fields("eLENGTH").Value))  '  ln
                    lvItemErr.SubItems.Add("N")
                    lvItemErr.SubItems.Add("")
                    lvItemErr.SubItems.Add("")
                    lvItemErr.SubItems.Add("")
                    lvItemErr.SubItems.Add("")
                    lvItemErr.SubItems.Add("")
                    lvItemErr.SubItems.Add("")
                    lvItemErr.SubItems.Add(RsTemp.Fields("SYSID").Value)
                    lviewItems.Items.AddRange(New System.Windows.Forms.ListViewItem() {lvItemErr})
                    RsTemp.MoveNext()
                End While

            Else
                PlanitItemErrors = False
                btnRemoveItemErrors.Enabled = False
            End If
            RsTemp.Close()

        Catch ex As Exception
            ' Rows added before a failure stay in the list, and the Recordset is declared inside
            ' the Try, so this handler does not close it.
            s3GBCode.cMsgBoxOK("Ok", "There was an Error retrieving Items with Errors.", "Error", False, False)
        End Try
    End Sub
#End Region

End Class
