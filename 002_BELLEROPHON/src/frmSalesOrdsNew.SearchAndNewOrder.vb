' Handles searching and new-order work on the sales order form: finding orders by customer
' reference or by note text within a date window, starting a new order, looking up customers for
' the invoice address, and changing the sales outlet behind a security code check. Key and button
' handlers act only on non-blank text and hand off to the Find helpers, which build SQL filter
' fragments for PopSalesOrders or RefreshView. Starting an order inserts linked rows keyed by the
' new order number and then resets the form's shared state fields (change flags, mode, lock and ID
' labels). ChangeOutlet depends on myNewMode and iOrdNo set by that step before it writes the
' outlet to the order.
Imports System.Math



Imports System.ComponentModel
Imports System.Data

Imports System.Windows.Forms


Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors


Imports ADODB

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' With the include-filter box ticked, the LIKE condition goes to RefreshView with a leading "
    ''' AND " so it is added to the current view's conditions. Otherwise it goes, without "AND", as
    ''' the ninth argument of PopSalesOrders with every other argument empty. Blank or
    ''' whitespace-only text does nothing.
    ''' </summary>
    Private Sub FindSOByCustRef()
        If Trim(txtFindCustRef.Text) <> "" Then
            If chkboxIncFilter.Checked Then
                RefreshView("", " AND s3ORDERINFO.sCUSTREF LIKE '%" & s3GBCode.CheckString(txtFindCustRef.Text) & "%'", False)
                Exit Sub
            End If
            PopSalesOrders("", "", "", "", "", "", "", "", _
                    "s3ORDERINFO.sCUSTREF LIKE '%" & s3GBCode.CheckString(txtFindCustRef.Text) & "%'", "", "", "", "")
        End If
    End Sub

    Private Sub txtFindCustRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindCustRef.KeyDown
        If Trim(txtFindCustRef.Text) <> "" Then
            ' Key value 13 is Enter, so typing builds no query until Enter is pressed.
            If e.KeyValue = 13 Then
                FindSOByCustRef()
            End If
        End If
    End Sub

    Private Sub txtSearchText_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
        Handles txtSearchText.ButtonClick
        ' Same non-blank guard as the Enter key, so the button and the key behave alike.
        If Trim(txtSearchText.Text) <> "" Then
            FindSOByText()
        End If
    End Sub

    Private Sub txtSearchText_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchText.EditValueChanged

    End Sub

    ''' <summary>
    ''' Builds a date window plus an optional note-text condition and passes both to PopSalesOrders.
    ''' The upper bound is the To date plus one day with a strict less-than, so rows with any time
    ''' on the To day are still included.
    ''' </summary>
    Private Sub FindSOByText()
        Dim tmpSearch As String = ""
        Dim SearchStr As String


        SearchStr = txtSearchText.Text

        Dim WhereString As String = ""
        Dim OrderByString As String = ""

        ' Index 0 filters and sorts on order date, newest first, with SYSID descending as the
        ' tie-break. Any other index uses sACTDATE, with SYSID ascending as the tie-break.
        If rgDates.SelectedIndex = 0 Then ' SO Date Range
            WhereString = " s3ORDERS.ORDDATE>='" & Format(dtpSOFrom.DateTime, "MM/dd/yyyy") & _
                "' AND s3ORDERS.ORDDATE<'" & _
               Format(dtpSOTo.DateTime.AddDays(1), "MM/dd/yyyy") & "' "
            OrderByString = " ORDER BY s3ORDERS.ORDDATE DESC,s3ORDERS.SYSID DESC "
        Else
            WhereString = " s3ORDERINFO.sACTDATE>='" & Format(dtpSOFrom.DateTime, "MM/dd/yyyy") & _
                "' AND s3ORDERINFO.sACTDATE<'" & _
               Format(dtpSOTo.DateTime.AddDays(1), "MM/dd/yyyy") & "' "
            OrderByString = " ORDER BY s3ORDERINFO.sACTDATE DESC,s3ORDERS.SYSID ASC "
        End If

        ' The combo's text picks which note columns are searched. Text matching none of the four
        ' cases leaves tmpSearch empty, so only the date window applies. "ALL Text" wraps its
        ' three ORs in parentheses so they stay inside the leading AND.
        Select Case cboxTextOpts.Text
            Case "ALL Text"
                tmpSearch = " AND (s3ORDERINFO.sNOTES LIKE '%" & s3GBCode.CheckString(SearchStr) & "%' OR " & _
                    "s3ORDERINFO.sNOTES2 LIKE '%" & s3GBCode.CheckString(SearchStr) & "%' OR " & _
                    "s3ORDERDETAIL_1.sLINENOTES LIKE '%" & s3GBCode.CheckString(SearchStr) & "%') "
            Case "Order Note Text"
                tmpSearch = " AND s3ORDERINFO.sNOTES LIKE '%" & s3GBCode.CheckString(SearchStr) & "%' "
            Case "Internal Note Text"
                tmpSearch = " AND s3ORDERINFO.sNOTES2 LIKE '%" & s3GBCode.CheckString(SearchStr) & "%' "
            Case "Item Note Text"
                tmpSearch = " AND s3ORDERDETAIL_1.sLINENOTES LIKE '%" & s3GBCode.CheckString(SearchStr) & "%' "
        End Select

        ' WhereString is the first argument, OrderByString the fourth and the text condition the
        ' thirteenth, unlike the customer-reference search, which uses the ninth.
        PopSalesOrders(WhereString, "", "", OrderByString, "", "", "", _
            "", "", "", "", "", tmpSearch)

    End Sub

    Private Sub txtSearchText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchText.KeyDown
        If Trim(txtSearchText.Text) <> "" Then
            ' Checks Keys.Enter, which gives the same result as the KeyValue 13 test used for the
            ' customer-reference box.
            If e.KeyCode = Keys.Enter Then
                FindSOByText()
            End If
        End If
    End Sub

    Private Sub btnRefreshSOrds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSOrds.Click
        ' Empty filters ask RefreshView for the view without extra conditions.
        RefreshView("", "", False)
    End Sub


    Private Sub btnStartNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartNew.Click
        Dim admin_err As Boolean
        ' The form name and the clicked button's name are passed for the access check. A False
        ' result stops the handler before any prompt or insert.
        admin_err = s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString(), False)
        If admin_err = False Then Exit Sub

        Dim bResult As Boolean = False
        Dim bChg As Boolean = False
        Dim ChgStr As String = ""
        Dim tmpCust As String = ""
        Dim tmpDel As String = ""
        Dim tmpInfo As String = ""
        Dim tmpPrice As String = ""


        If iOrdNo = 0 Then
            bChg = False
        End If

        ' Each set change flag adds its quoted section name and ", " to ChgStr. Pricing is added
        ' last, with no separator.
        If bCustChg Then
            bChg = True
            tmpCust = "'Customer Details'"
            ChgStr = ChgStr & tmpCust & ", "
        End If

        If bDelChg Then
            bChg = True
            tmpDel = "'Delivery Details'"
            ChgStr = ChgStr & tmpDel & ", "
        End If

        If bOrderInfoChg Then
            bChg = True
            tmpInfo = "'Order Info'"
            ChgStr = ChgStr & tmpInfo & ", "
        End If

        If bOrderPriceChg Then
            bChg = True
            tmpPrice = "'Order Pricing and Status'"
            ChgStr = ChgStr & tmpPrice
        End If

        ' Trims the trailing separator left when pricing is not flagged. For example, with only
        ' the customer and info flags set, "'Customer Details', 'Order Info', " becomes "'Customer
        ' Details', 'Order Info'".
        If Strings.Right(ChgStr, 2) = ", " Then
            ChgStr = Mid(ChgStr, 1, Len(ChgStr) - 2)
        End If

        ' A return of 1 is taken as consent, and only then are the flags cleared. If the user
        ' declines, bResult stays False and nothing is inserted.
        If bChg Then
            If s3GBCode.cMsgBox("Yes", "No", "Unsaved changes made to " & ChgStr & vbCrLf & _
            "Continue and Start a New Order?", "Please Confirm", False, False) = 1 Then

                bResult = True

                bCustChg = False
                bDelChg = False
                bOrderInfoChg = False
                bOrderPriceChg = False
            End If
        Else
            bResult = True
        End If


        If bResult Then
            Try
                Dim myNewKey As Long
                Dim myOrdNo As String
                Dim mySysId As String
                Dim tmpKey As String

                Dim mySql As String = ""

                ' The order number comes from GetNewSOSeed. The status and progress keys are the
                ' SYSIDs of the 'ENQ' rows. All three go into one new s3ORDERS row. myNewKey is
                ' reused for each value in turn.
                myNewKey = s3GBCode.GetNewSOSeed(myDad)
                myOrdNo = myNewKey.ToString

                myNewKey = GetID("SYSID", "s3ORDERSTATUS", "sCODE='ENQ'")
                mySysId = myNewKey.ToString

                myNewKey = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ENQ'")
                tmpKey = myNewKey.ToString

                SaveData("s3ORDERS", "SYSID,ORDSTATUS,ORDPROGRESS", myOrdNo & "," & mySysId & "," & tmpKey)

                ' The text boxes show the descriptions of the same 'ENQ' rows whose keys were just
                ' stored.
                txtOrdStatus.Text = GetText("s3ORDERSTATUS", "sDESCRIPTION", "sCODE='ENQ'")

                txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='ENQ'")

                myNewKey = s3GBCode.GetNewSeed(myDad)
                mySql = myNewKey.ToString

                ' Inserts the info row under a fresh seed and then links it to the order through
                ' sORDERID. The s3ORDERTYPE rows below follow the same two-step pattern, using
                ' sORDID.
                SaveData("s3ORDERINFO", "SYSID", mySql)
                UpdateData("s3ORDERINFO", "sORDERID", myOrdNo, "SYSID=" & mySql)

                myNewKey = s3GBCode.GetNewSeed(myDad)
                mySql = myNewKey.ToString
                SaveData("s3ORDERTYPE", "SYSID", mySql)
                UpdateData("s3ORDERTYPE", "sORDID", myOrdNo, "SYSID=" & mySql)

                myNewKey = s3GBCode.GetNewSeed(myDad)
                mySql = myNewKey.ToString

                ' Called without an invoice ID, so one price row is created for every invoice
                ' value.
                SaveNewOrderPrice(myOrdNo)

                lblORDERNO.Text = "SO" & myOrdNo

                chkboxShowLinked.Text = "Show Linked Orders for " & lblORDERNO.Text

                ' iOrdNo takes the new order number; ChangeOutlet later uses it as the s3ORDERS
                ' key.
                iOrdNo = myOrdNo

                ' A clipboard failure is swallowed so it cannot abort the new order after its rows
                ' are inserted.
                Try
                    Clipboard.SetText(myOrdNo)
                Catch ex As Exception

                End Try

                ClearBoxs()


                txtFindSO.Text = ""


                ' New mode is what lets ChangeOutlet write the outlet straight to the order.
                myNewMode = True


                btnUpdateCust.Visible = False
                btnUpdateDel.Visible = False
                btnUpdateInfo.Visible = True

                lblSTOCKID.Text = "0"

                lblWtopLen.Visible = False
                txtWtopLen.Visible = False
                lblWtopDepth.Visible = False
                txtWtopDepth.Visible = False

                btnAddItem.Enabled = False
                btnRemoveItem.Enabled = False
                btnUpdateItem.Enabled = False
                btnRemoveAll.Enabled = False

                ' ID holders are labels, so they are reset to the text "0" rather than to numbers.
                lblCUSTID.Text = "0"
                iCustTypeID = 0
                lblCustType.Text = ""
                lblOUTLETID.Text = "0"
                lblDELID.Text = "0"
                lblDELADDID.Text = "0"
                lblOutletDisc.Text = "0"
                lblROUTEID.Text = "0"
                chkCollection.Checked = False
                pCollection.Visible = False
                pCollectDate.Visible = False
                txtCollectDate.Text = ""
                txtCollectRef.Text = ""
                txtCustCollection.Text = ""
                ' The handing default is the code of the row flagged bDEFAULT='True'.
                cboxItemHanding.Text = GetText("s3ORDERHANDING", "hCODE", "bDEFAULT='True'")

                UpdateUserAdded()
                UpdateUserModified()
                GetUserUpdateInfo()

                ' Both lock flags are cleared before LockOrder is called with False.
                bOrderLocked = False
                bCantModify = False
                LockOrder(bOrderLocked)

                PlanitItemErrors = False

                bReturnsOrder = False
                bRecChanges = False
                btnConvBlanket.Visible = True
                btnCallOffItems.Visible = False
                bWebOrder = False


                xtcOrderInfo.SelectedTabPage = xtpOrderInfoMain
                pRevisionDetails.Visible = False

                ' Cleared again after all the resets, so the new order always starts with no
                ' pending changes, whichever path reached here.
                bCustChg = False
                bDelChg = False
                bOrderInfoChg = False
                bOrderPriceChg = False

                ' Moves the user to the customer details tab, where CustSearch is used next.
                tcNewOrder.SelectedTabPage = tpCustDetails


            Catch ex As Exception


                ' Any failure while inserting or resetting shows one generic message and leaves
                ' the handler.
                s3GBCode.cMsgBoxOK("Ok", "There was an Error in Starting a New Order.", "Error", False, False)
                Exit Sub

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Reads every agINVOICEVALUES row. For each one, it inserts an agORDERPRICE row with net value
    ''' 0, override off, override value 0, an empty payment option, the current user and time, and
    ''' that row's VAT type and rate. With sInvID empty every row is inserted; otherwise only the
    ''' row whose sysINVOICEVALUES text equals sInvID.
    ''' </summary>
    Private Sub SaveNewOrderPrice(ByVal myOrdNo As String, Optional ByVal sInvID As String = "")

        Dim SQL As String
        Dim CustRS As Recordset


        SQL = "SELECT * FROM agINVOICEVALUES"

        CustRS = New Recordset

        Dim myVatTypeId As Long = 0
        Dim myVat As Double = 0

        CustRS.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        ' An empty invoice-values table inserts nothing.
        If CustRS.RecordCount <= 0 Then
            CustRS.Close()
            Exit Sub
        End If

        CustRS.MoveFirst()

        Do While Not CustRS.EOF
            ' A VAT type of 0 falls back to the s3EXTERNAL row flagged eDEFRATE='True'. The rate
            ' is then read from whichever type was chosen, once per row.
            If CustRS.Fields("sysVATType").Value <> 0 Then
                myVatTypeId = CustRS.Fields("sysVATType").Value
            Else
                myVatTypeId = GetID("SYSID", "s3EXTERNAL", "eDEFRATE='True'")
            End If

            myVat = s3GBCode.GetDouble("eVALUE", "s3EXTERNAL", "SYSID=" & myVatTypeId.ToString, myDad)

            If sInvID = "" Then

                SaveData("agORDERPRICE", "sysOrderPrice,ORDERNO,SYSINVOICEVALUES,NETVALUE,VAT,bOverrideVAT,fOverrideVAL,vPaymentOpt,iUserMod,dUserDate,fVATRate", _
                        s3GBCode.GetNewSeed(myDad).ToString & "," & _
                                myOrdNo & "," & _
                                CustRS.Fields("sysINVOICEVALUES").Value.ToString & "," & _
                                        "0" & "," & _
                                        myVatTypeId.ToString & "," & _
                                                "'False'" & "," & "0,''," & _
                                                            myDad.UserId.ToString & "," & _
                                                            "'" & Format(Now, "MM/dd/yyyy HH:mm") & "'," & _
                                                            myVat.ToString)
            Else
                ' The comparison is between strings, so sInvID must match the field's ToString
                ' form exactly.
                If sInvID = CustRS.Fields("sysINVOICEVALUES").Value.ToString Then
                    SaveData("agORDERPRICE", "sysOrderPrice,ORDERNO,SYSINVOICEVALUES,NETVALUE,VAT,bOverrideVAT,fOverrideVAL,vPaymentOpt,iUserMod,dUserDate,fVATRate", _
                            s3GBCode.GetNewSeed(myDad).ToString & "," & _
                                    myOrdNo & "," & _
                                    CustRS.Fields("sysINVOICEVALUES").Value.ToString & "," & _
                                            "0" & "," & _
                                            myVatTypeId.ToString & "," & _
                                                    "'False'" & "," & "0,''," & _
                                                        myDad.UserId.ToString & "," & _
                                                        "'" & Format(Now, "MM/dd/yyyy HH:mm") & "'," & _
                                                        myVat.ToString)

                End If
            End If

            CustRS.MoveNext()
        Loop

        CustRS.Close()

    End Sub

    Private Sub txtCustRefNo_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustRefNo.ButtonClick
        If Trim(txtCustRefNo.Text) <> "" Then
            FindCust()
        End If
    End Sub

    Private Sub txtCustRefNo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustRefNo.EditValueChanged

    End Sub


    Private Sub txtCustRefNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustRefNo.KeyDown
        If Trim(txtCustRefNo.Text) <> "" Then
            If e.KeyCode = Keys.Enter Then
                FindCust()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Searches addresses flagged for INVOICE and moves focus to the results grid.
    ''' </summary>
    Private Sub FindCust()
        CustSearch(txtCustRefNo, GridCusts, GridViewCusts, "INVOICE", lblCustsFound)

        GridCusts.Focus()

    End Sub

    ''' <summary>
    ''' mySearchString is used twice: as the address column that must equal 'Y' in the WHERE clause,
    ''' and to pick which panels to show. A row matches when CUSTOMERID equals Val of the text, or
    ''' when any of five columns matches a LIKE pattern.
    ''' </summary>
    Private Sub CustSearch(ByVal myTextBox As TextEdit, ByVal myGridControl As GridControl, ByVal myGridView As DevExpress.XtraGrid.Views.Grid.GridView, ByVal mySearchString As String, ByVal myLabel As DevExpress.XtraEditors.LabelControl)

        Dim myDataAdapter As OleDb.OleDbDataAdapter
        Dim myDataTable As DataTable


        Dim mysql As String
        Dim tmpExtra As String
        Dim tmpStat As String

        Dim CustRefNo As String

        Try
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            mysql = ""

            tmpExtra = ""
            tmpStat = ""

            CustRefNo = myTextBox.Text

            ' Only delivery searches add the DEFDEL column, with NULL read as 'False'.
            If mySearchString = "DELIVERY" Then
                tmpExtra = " ,ISNULL(s3CUSTOMERADDRESSES.DEFDELIVERY,'False') AS DEFDEL "
            End If

            ' This checkbox limits results to default delivery addresses in either search mode.
            If cboxShowDefDels.Checked Then
                tmpStat = " AND s3CUSTOMERADDRESSES.DEFDELIVERY='True' "
            End If

            mysql = "SELECT s3CUSTOMER.CUSTOMERNO AS [Cust No], s3CUSTOMER.ACCOUNTNO AS [Acc No], s3CUSTOMER.NAME AS Name, "
            mysql = mysql & "s3CUSTOMERTYPES.DESCRIPTION AS Type, s3CUSTOMER.SYSID AS ID, s3CUSTOMERADDRESSES.SYSID, "
            mysql = mysql & "s3CUSTOMERADDRESSES.CUSTOMERID, s3CUSTOMERADDRESSES.ADDRESS1, s3CUSTOMERADDRESSES.ADDRESS2," & _
            "s3CUSTOMERADDRESSES.ADDRESS3,s3CUSTOMERADDRESSES.ADDRESS4,s3CUSTOMERADDRESSES.ADDRESS5,s3CUSTOMERADDRESSES.POSTCODE,"
            mysql = mysql & "s3CUSTOMERSTATUS.STATUS, ISNULL(s3CUSTOMERSTATUS.SYSID,0) AS STATUSID " & tmpExtra
            mysql = mysql & "FROM s3CUSTOMER LEFT OUTER JOIN "
            mysql = mysql & "s3CUSTOMERSTATUS ON s3CUSTOMER.STATUS = s3CUSTOMERSTATUS.SYSID LEFT OUTER JOIN "
            mysql = mysql & "s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID LEFT OUTER JOIN "
            mysql = mysql & "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID "

            ' Val reads leading digits only: "12AB" gives 12, and "AB12" gives 0.
            mysql = mysql & "WHERE (s3CUSTOMERADDRESSES." & mySearchString & " = 'Y') AND (s3CUSTOMERADDRESSES.CUSTOMERID = " & _
                Val(CustRefNo).ToString & " OR "

            ' OLE DB binds ? placeholders by position, not by name, so the five AddWithValue calls
            ' must stay in the same order as these LIKE clauses.
            mysql = mysql & "s3CUSTOMER.CUSTOMERNO LIKE ? OR "
            mysql = mysql & "s3CUSTOMER.ACCOUNTNO LIKE ? OR "
            mysql = mysql & "s3CUSTOMER.NAME LIKE ? OR "
            mysql = mysql & "s3CUSTOMER.SYSID LIKE ? OR "
            mysql = mysql & "s3CUSTOMERADDRESSES.POSTCODE LIKE ?) " & tmpStat & " ORDER BY s3CUSTOMER.NAME"

            Dim myCommand As New OleDb.OleDbCommand(mysql, myDad.myOleConnection)
            myCommand.Parameters.AddWithValue("pCustNo", "%" & CustRefNo & "%")
            myCommand.Parameters.AddWithValue("pAccNo", "%" & CustRefNo & "%")
            myCommand.Parameters.AddWithValue("pName", "%" & CustRefNo & "%")
            ' The SYSID pattern has only a trailing wildcard, so it matches by prefix: "12" finds
            ' 12, 120 and 1234.
            myCommand.Parameters.AddWithValue("pSysId", CustRefNo & "%")
            myCommand.Parameters.AddWithValue("pPostCode", "%" & CustRefNo & "%")

            myDataAdapter = New OleDb.OleDbDataAdapter(myCommand)

            myDataTable = New DataTable("Customers")

            myDataAdapter.Fill(myDataTable)

            myGridControl.DataSource = myDataTable

            ' The count is read from the grid view after binding, so it reflects the rows just
            ' loaded.
            myLabel.Text = CStr(myGridView.RowCount) & " Found"

            ' Hides key columns by name. A missing column throws and is handled by the catch
            ' below.
            myGridView.Columns.Item("ID").Visible = False
            myGridView.Columns.Item("STATUSID").Visible = False
            myGridView.Columns.Item("SYSID").Visible = False
            myGridView.Columns.Item("CUSTOMERID").Visible = False

            ' INVOICE docks the customer bottom panel and shows its fill panel; any other value
            ' does the same for the delivery panels. btnCancelCustDetails_Click reverses the
            ' customer side.
            If mySearchString = "INVOICE" Then
                pCustBottom.Dock = DockStyle.Bottom
                pCustFill.Visible = True
            Else
                pDelBottom.Dock = DockStyle.Bottom
                pDelFill.Visible = True
            End If

            Cursor.Current = System.Windows.Forms.Cursors.Default

        Catch ex As Exception
            ' Any failure in building, running or binding the query shows one generic message.
            s3GBCode.cMsgBoxOK("Ok", "Error retrieving Details.", "Error", False, False)
            Exit Sub
        End Try

    End Sub

    Private Sub txtOutlet_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtOutlet.ButtonClick
        ChangeOutlet()
    End Sub

    ''' <summary>
    ''' Offers the outlets linked to the current user's staff record and applies the choice. If the
    ''' chosen outlet needs a security code and CheckSecCode returns 0, the previous outlet name is
    ''' restored.
    ''' </summary>
    Private Sub ChangeOutlet()
        Dim tmpKey As Long

        tmpKey = 0

        Dim SOutletSQL As String = ""

        sOldOutletName = txtOutlet.Text

        ' The CASE shows 'True' as YES and 'False' as NO in the Code Req column.
        SOutletSQL = "SELECT s3STAFFOUTLETS.sOUTLETID AS ID, s3SALESOUTLETS.NAME,CASE s3STAFFOUTLETS.sCODEREQ WHEN 'True' THEN 'YES' WHEN 'False' THEN 'NO' WHEN NULL THEN '' END AS [Code Req] FROM s3SALESOUTLETS RIGHT OUTER JOIN s3STAFFOUTLETS ON s3SALESOUTLETS.SYSID = s3STAFFOUTLETS.sOUTLETID RIGHT OUTER JOIN s3STAFF ON s3STAFFOUTLETS.sSTAFFOUTLETID = s3STAFF.RETAILOUTLET WHERE (s3STAFF.USERid =" & Str(myDad.UserId) & ")"

        tmpKey = s3GBCode.ShowLookupGrid(myDad, SOutletSQL, txtOutlet, "NAME", "ID", True)

        Dim myStaffOutlet As String

        myStaffOutlet = GetID("RETAILOUTLET", "s3STAFF", "USERID=" & myDad.UserId.ToString).ToString

        ' The code requirement is read for the pair made of the user's staff outlet and the chosen
        ' outlet key.
        If s3GBCode.GetBool("sCODEREQ", "s3STAFFOUTLETS", "sSTAFFOUTLETID=" & myStaffOutlet & " AND sOUTLETID=" & tmpKey.ToString, myDad) Then
            If CheckSecCode() = 0 Then
                ' A failed code resets the outlet label to 0 and puts back the name saved in
                ' sOldOutletName before the lookup.
                tmpKey = 0

                lblOUTLETID.Text = tmpKey

                txtOutlet.Text = sOldOutletName

                s3GBCode.cMsgBoxOK("Ok", "You cannot change the Outlet for this Order as the Security Code is not Valid.", "Security Error", False, False)
                Exit Sub
            End If
        End If

        ' A zero key leaves the label and the order unchanged.
        If Not tmpKey = 0 Then
            lblOUTLETID.Text = tmpKey

            ' Only in new mode is the outlet written to the order. The typed code is then marked
            ' used for this staff member, whether or not the outlet required one, and the box is
            ' cleared.
            If myNewMode Then
                UpdateData("s3ORDERS", "SALESOUTLET", lblOUTLETID.Text, "SYSID=" & iOrdNo)

                Dim myStaff As Long

                myStaff = GetID("SYSID", "s3STAFF", "USERID=" & Str(myDad.UserId))

                UpdateData("s3SECCODES", "sUSED", "'True'", "sSTAFFID=" & myStaff.ToString & _
                        " AND sCODE='" & Replace(txtSecCode.Text, "'", "''") & "'")

                txtSecCode.Text = ""
            End If

        End If
    End Sub

    ''' <summary>
    ''' COUNT always returns one row, so the result is the number of unused codes for the current
    ''' user that equal the typed code. A nonzero result means the code is accepted.
    ''' </summary>
    Private Function CheckSecCode() As Short
        'check security Code is real and that it has not been used before

        Dim QuerySQL As String = ""
        Dim mySecRS As Recordset
        Dim RecCount As Short

        mySecRS = New Recordset

        QuerySQL = ""

        RecCount = 0

        QuerySQL = "SELECT COUNT(s3SECCODES.SYSID) AS CNT FROM s3SECCODES INNER JOIN s3STAFF ON s3SECCODES.sSTAFFID = s3STAFF.SYSID WHERE " & _
        " (s3STAFF.USERid =" & Str(myDad.UserId) & ") AND (s3SECCODES.sCODE ='" & Replace(txtSecCode.Text, "'", "''") & "') AND (s3SECCODES.sUSED = 0)"

        mySecRS.Open(QuerySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        If mySecRS.RecordCount > 0 Then
            RecCount = mySecRS.Fields("CNT").Value
        End If

        mySecRS.Close()

        CheckSecCode = RecCount

    End Function

    Private Sub txtOutlet_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOutlet.EditValueChanged

    End Sub

    Private Sub btnCancelCustDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelCustDetails.Click
        ' Reverses the layout set by an INVOICE customer search, hiding the results panel.
        pCustFill.Visible = False
        pCustBottom.Dock = System.Windows.Forms.DockStyle.Fill
    End Sub
End Class
