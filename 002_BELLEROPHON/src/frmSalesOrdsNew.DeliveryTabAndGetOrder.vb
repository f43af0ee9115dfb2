' Handles the delivery tab, tab navigation and the loading of an existing order. A delivery search
' lists customers in GridDels. Choosing a row copies that customer's address into the delivery
' fields. For a new order it also writes the delivery IDs to s3ORDERS at once; otherwise it only
' marks the change. Tab events block page changes until an order exists, and refresh each page's
' data as it is entered. GetOrder loads a saved order in a fixed sequence. GetCustInfo must set
' lblCUSTID before GetCustOrders builds its query, and iOrdNo and myNewMode are shared across all
' of these methods.
Imports System.Data.OleDb
Imports ADODB
Imports System
Imports BELLEROPHON.s3GBCode
Imports DundasGlobal
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors



Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Reads the focused GridViewDels row's customer ID and address SYSID, and accepts the row only
    ''' when its STATUSID equals cnstCustStatusOK. Any failure in the lookup or the copy ends in the
    ''' single generic error message.
    ''' </summary>
    Private Sub btnUseDelDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUseDelDetails.Click
        Dim myRS As ADODB.Recordset = Nothing
        Dim mySQL As String
        Dim sDetails As String = ""

        Try
            If GridViewDels.GetRowCellValue(GridViewDels.FocusedRowHandle, "STATUSID") = cnstCustStatusOK Then
                myRS = New ADODB.Recordset
                mySQL = "SELECT s3CUSTOMER.SYSID AS CUSTSYSID, s3CUSTOMER.CUSTOMERNO, s3CUSTOMERADDRESSES.SYSID AS DELID, * "
                mySQL = mySQL & "FROM s3CUSTOMER LEFT OUTER JOIN "
                mySQL = mySQL & "s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID "
                ' CLng throws on an empty or null cell, so a row without IDs goes straight to the
                ' Catch.
                mySQL = mySQL & "WHERE s3CUSTOMER.SYSID=" & CLng(GridViewDels.GetRowCellValue(GridViewDels.FocusedRowHandle, "ID")).ToString
                ' Filtering on the address SYSID makes the left join act as an inner join, so an
                ' address that does not belong to this customer returns no record, and reading
                ' Fields on the empty recordset raises an error.
                mySQL = mySQL & " AND s3CUSTOMERADDRESSES.SYSID =" & CLng(GridViewDels.GetRowCellValue(GridViewDels.FocusedRowHandle, "SYSID")).ToString

                myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                ' These four fields are not passed through FixNull, so a null customer number or
                ' name fails the conversion to text and shows the generic error.
                txtCustRefDel.Text = myRS.Fields("CUSTOMERNO").Value
                lblDELID.Text = myRS.Fields("CUSTSYSID").Value
                lblDELADDID.Text = myRS.Fields("DELID").Value
                txtCompanyName.Text = myRS.Fields("NAME").Value

                ' Builds a fixed eleven-line block: contact name, five address lines, postcode,
                ' phone, mobile, fax and email. A missing field leaves a blank line, so each item
                ' always sits on the same line.
                sDetails = ""
                sDetails = sDetails & FixNull(myRS.Fields("CONTACTTITLE").Value) & " " & FixNull(myRS.Fields("CONTACTFORENAME").Value) & " " & FixNull(myRS.Fields("CONTACTSURNAME").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("ADDRESS1").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("ADDRESS2").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("ADDRESS3").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("ADDRESS4").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("ADDRESS5").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("POSTCODE").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("TELNO").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("MOBILE").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("FAX").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("EMAIL").Value)
                txtDelDetails.Text = sDetails

                ' A new order saves DELID and DELADDID straight to its s3ORDERS row. An existing
                ' order only sets bDelChg, so the save is left to whatever code checks that flag.
                If myNewMode = True Then
                    UpdateData("s3ORDERS", "DELID", lblDELID.Text, "SYSID=" & iOrdNo)
                    UpdateData("s3ORDERS", "DELADDID", lblDELADDID.Text, "SYSID=" & iOrdNo)
                    UpdateUserModified()
                Else
                    bDelChg = True
                End If

                txtCustRefDel.Focus()

            Else
                cMsgBoxOK("Ok", "This Customer is either On Stop or On Hold and cannot be Used for Delivery.", "Customer Status Error", False, False)
            End If


        Catch ex As Exception
            cMsgBoxOK("Ok", "Error with Delivery Record.", "Error", False, False)
        Finally
            ' Closes only an open recordset, because Open itself may have been the step that
            ' failed.
            If myRS IsNot Nothing AndAlso myRS.State = ObjectStateEnum.adStateOpen Then myRS.Close()
        End Try
        ' Runs after every outcome, including a rejected status or an error, so the search panel
        ' always collapses.
        pDelFill.Visible = False
        pDelBottom.Dock = DockStyle.Fill
    End Sub

    Private Sub txtCustRefDel_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustRefDel.ButtonClick
        ' Text that is empty or only spaces does nothing, so a blank search is never run.
        If Trim(txtCustRefDel.Text) = "" Then
        Else
            FindDel()
        End If

    End Sub

    Private Sub txtCustRefDel_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustRefDel.EditValueChanged

    End Sub

    Private Sub txtCustRefDel_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustRefDel.KeyDown
        If Trim(txtCustRefDel.Text) = "" Then
        Else
            ' Any other key is ignored; only Enter starts the search.
            If e.KeyCode = Keys.Enter Then
                FindDel()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs CustSearch in "DELIVERY" mode with results in GridDels and the count in lblDelCusts.
    ''' Focus then moves to the grid so a row can be picked for btnUseDelDetails.
    ''' </summary>
    Private Sub FindDel()
        CustSearch(txtCustRefDel, GridDels, GridViewDels, "DELIVERY", lblDelCusts)
        GridDels.Focus()
    End Sub

    ''' <summary>
    ''' Each page check is independent, and the document check at the end tests the selected page
    ''' rather than e.Page.
    ''' </summary>
    Private Sub tcNewOrder_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tcNewOrder.SelectedPageChanged

        Dim bLockTAB As Boolean
        Dim bshowToFollow As Boolean
        Dim bshowCollection As Boolean

        If e.Page Is tpOrders Then

            ' The orders list refreshes only when all four search boxes are blank, so a filtered
            ' result is not replaced by an unfiltered one.
            bLockTAB = False

            If Not Trim(txtFindSO.Text) = "" Then bLockTAB = True
            If Not Trim(txtFindCustRef.Text) = "" Then bLockTAB = True
            If Not Trim(txtSearchText.Text) = "" Then bLockTAB = True
            If Not Trim(txtFindPO.Text) = "" Then bLockTAB = True

            If bLockTAB = False Then
                btnRefreshSOrds.PerformClick()
            End If


        End If

        If e.Page Is tpOrderDetails Then

            If txtDefRange.Text = "" Then
                'NOTHING SELECTED
            Else
                txtQty.Focus()
            End If

            ' The to-follow button needs all five conditions. For example, Level3 "SERVICE",
            ' Level4 "FOC", FOC1 "to follow" (compared in upper case), Level6 "ADDITIONAL" and a
            ' non-blank link order give "Show To Follow Link Items". Any mismatch hides both the
            ' button and pLinkOrdItems.
            bshowToFollow = True
            bshowCollection = True

            If txtLevel3.Text <> "SERVICE" Then bshowToFollow = False
            If txtLevel4.Text <> "FOC" Then bshowToFollow = False
            If UCase(txtFOC1.Text) <> "TO FOLLOW" Then bshowToFollow = False
            If txtLevel6.Text <> "ADDITIONAL" Then bshowToFollow = False
            If Trim(txtLinkOrder.Text) = "" Then bshowToFollow = False

            If bshowToFollow = True Then
                btnShowToFollow.Text = "Show To Follow Link Items"
                btnShowToFollow.Visible = True
            Else
                pLinkOrdItems.Visible = False
                btnShowToFollow.Visible = False
            End If

            ' The collection check runs only when to-follow failed. It reuses the same button with
            ' another caption and needs chkCollection ticked, Level6 "ADDITIONAL" and a link
            ' order.
            If bshowToFollow = False Then

                If chkCollection.Checked = False Then bshowCollection = False
                If txtLevel6.Text <> "ADDITIONAL" Then bshowCollection = False
                If Trim(txtLinkOrder.Text) = "" Then bshowCollection = False

                If bshowCollection = True Then
                    btnShowToFollow.Text = "Show Collection Link Items"
                    btnShowToFollow.Visible = True
                Else
                    pLinkOrdItems.Visible = False
                    btnShowToFollow.Visible = False
                End If

            End If

        End If

        If e.Page Is tpCustDetails Then
            GetUserUpdateInfo()
            txtCustRefNo.Focus()
        End If

        If e.Page Is tpDelivery Then
            txtCustRefDel.Focus()
        End If

        If e.Page Is tpOrderInfo Then
            txtSalesPerson.Focus()
        End If

        If e.Page Is tpPricing Then

            ' Prices are recalculated only after items have changed: list totals, then invoice
            ' prices, then invoice totals. The flag is then cleared so that returning to the page
            ' does not repeat the work.
            If bItemsAmended = True Then
                GetListPriceTotals()
                GetInvoicePrices(False, "")
                GetInvoiceTotals(False, "")
                bItemsAmended = False
            End If

            If myNewMode = True Then
            End If

        End If

        If tcNewOrder.SelectedTabPage Is xtpOrderDocs Then

            ' The document grid reloads only when frmDoc is linked to a different order, and the
            ' tab caption shows its row count.
            If frmDoc.linkID = iOrdNo Then
                'ALREADY OPEN
            Else
                frmDoc.popDocGrid("")
                xtpOrderDocs.Text = "Order Documents(" & frmDoc.grdDocsView.RowCount & ")"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Cancels a page change and names the target page unless a new order is in progress or
    ''' lblORDERNO holds an order. When bIgnoreTabChange is set, one change passes unchecked and the
    ''' flag is reset, so each use covers a single change.
    ''' </summary>
    Private Sub tcNewOrder_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles tcNewOrder.SelectedPageChanging
        If bIgnoreTabChange = False Then
            If myNewMode = True Or Not lblORDERNO.Text = "" Then
            Else
                Dim sTab As String
                sTab = e.Page.Text
                e.Cancel = True
                cMsgBoxOK("Ok", "To view the '" & sTab & "' details you must either Start a New Order or double click on an Order in the List.", "No Order to View", False, False)
            End If
        Else
            bIgnoreTabChange = False
        End If
    End Sub


    Private Sub dgOrders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgOrders.DoubleClick

    End Sub

    ''' <summary>
    ''' Marks the form as loading and not new, then shows the update buttons for an existing order.
    ''' It then fills the form in a fixed order and applies the lock state last, after every control
    ''' holds data.
    ''' </summary>
    Private Sub GetOrder(ByVal myOrderNo As String)

        Cursor.Current = Cursors.WaitCursor
        bOrderLoading = True
        myNewMode = False
        btnUpdateCust.Visible = True
        btnUpdateDel.Visible = True

        GetSignature(myOrderNo)
        ' The signature button's visibility is decided from txtSigName right after GetSignature
        ' and before ClearBoxs runs.
        If txtSigName.Text <> "" Then
            chViewSig.Visible = True
        Else
            chViewSig.Visible = False
        End If

        ClearBoxs()
        ClearItemInfo()

        ' Must run before GetCustOrders, because it sets lblCUSTID, which that query filters on.
        GetCustInfo()

        ' In linked mode, orders are filtered by LINKORDER equal to iOrdNo and the month value is
        ' ignored.
        If chkboxShowLinked.Checked = True Then
            GetCustOrders("0", True)
        Else
            GetCustOrders(txtCustOrdMonths.Text, False)
        End If

        GetDelInfo()
        GetOrderInfo()
        GetOrderItems()
        PopServiceItems(myOrderNo)
        PopServScheduler(myOrderNo, chkboxShowInfoForAllOrders.CheckState)
        PopOrderPromoCodes()
        GetListPriceTotals()
        GetInvoicePrices(False, "")
        GetInvoiceTotals(False, "")
        xtcOrderInfo.SelectedTabPage = xtpOrderInfoMain

        pRevisionDetails.Visible = False


        If frmDoc.linkID = iOrdNo Then
            'ALREADY OPEN
        Else
            frmDoc.popDocGrid("")
            xtpOrderDocs.Text = "Order Documents(" & frmDoc.grdDocsView.RowCount & ")"
        End If

        Dim x As String
        Dim iBidVers As Integer

        ' Example: order "1052" with CURREVISION 3 shows "SO1052 Version 3". With CURREVISION 0 it
        ' shows "SO1052". A web order shows "SO1052 (WEB ORDER)" and its revision is not read.
        If bWebOrder = True Then
            lblORDERNO.Text = "SO" & myOrderNo & " (WEB ORDER)"
        Else
            x = ""
            iBidVers = 0
            iBidVers = GetID("CURREVISION", "s3ORDERS", "SYSID=" & myOrderNo)
            If iBidVers = 0 Then Else x = " Version " & iBidVers.ToString

            lblORDERNO.Text = "SO" & myOrderNo & x
        End If

        ' Once lblORDERNO is filled, the tab-change check lets the user open every page.
        chkboxShowLinked.Text = "Show Linked Orders for " & lblORDERNO.Text


        ' Clipboard errors are swallowed so that they cannot stop the order from loading.
        Try
            Clipboard.SetText(myOrderNo)
        Catch ex As Exception
        End Try


        LockOrder(bOrderLocked)


        bOrderLoading = False

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills GridCustOrders with the orders of the customer in lblCUSTID, newest first. sVal gives
    ''' a number of months: blank, "0" or non-numeric text applies no date filter. Example: "6"
    ''' keeps orders with ORDDATE on or after the date six months before now, written as MM/dd/yyyy.
    ''' </summary>
    Private Sub GetCustOrders(ByVal sVal As String, Optional ByVal bShowLinked As Boolean = False)
        Try

            Dim myAdapter As OleDb.OleDbDataAdapter
            Dim myTable As DataTable
            Dim mySQL As String
            Dim sDateFilter As String

            sDateFilter = ""

            If bShowLinked = True Then
                sDateFilter = " AND s3ORDERS.LINKORDER=" & CLng(iOrdNo)
            Else
                If Not sVal = "" Then
                    If Not Val(sVal) = 0 Then
                        sDateFilter = " AND s3ORDERS.ORDDATE >='" & Format(Now.AddMonths(-sVal), "MM/dd/yyyy") & "'"
                    End If
                End If

            End If


            mySQL = "SELECT s3ORDERS.SYSID as [Order No], s3ORDERS.ORDDATE as [Order Date], s3ORDERINFO.sACTDATE AS [Del Date], "
            mySQL = mySQL & "s3ORDERSTATUS.sDESCRIPTION AS Status, s3ORDERPROGRESS.oDESCRIPTION as Progress,s3ORDERSTATUS.sCOL as STATCOL "
            mySQL = mySQL & "FROM s3ORDERS LEFT OUTER JOIN "
            mySQL = mySQL & "s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID LEFT OUTER JOIN "
            mySQL = mySQL & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN "
            mySQL = mySQL & "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID "
            mySQL = mySQL & "WHERE s3ORDERS.CUSTID=" & CLng(lblCUSTID.Text) & sDateFilter & " ORDER BY s3ORDERS.ORDDATE DESC, s3ORDERS.SYSID DESC"


            myAdapter = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
            myTable = New DataTable("CustOrders")

            myAdapter.Fill(myTable)
            GridCustOrders.DataSource = myTable
            ' STATCOL stays in the bound table but is hidden from the grid.
            GridViewCustOrders.Columns("STATCOL").Visible = False
            lblCustOrders.Text = GridViewCustOrders.RowCount.ToString & " Order(s)"

            ' Restores the previously focused row from the text stored in lblCustFocusRow.
            GridViewCustOrders.FocusedRowHandle = lblCustFocusRow.Text

        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error retrieving the Customer Orders.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the customer, outlet and VAT setting for order iOrdNo. The address shown is the
    ''' customer's address with DELIVERY = 'N'. If there is no such address, the WHERE clause
    ''' removes the row, the reset branch runs and the customer ID becomes "0". ISNULL makes an
    ''' unset VATABLE count as False.
    ''' </summary>
    Private Sub GetCustInfo()
        Try

            Dim myRS As ADODB.Recordset
            Dim mySQL As String
            Dim lNewID As Long
            Dim bLoadData As Boolean
            Dim sDetails As String

            myRS = New ADODB.Recordset
            mySQL = ""
            lNewID = 0
            bLoadData = False

            mySQL = "SELECT s3ORDERS.SYSID, s3ORDERS.CUSTID, s3ORDERS.USERID, s3ORDERS.DELID, s3ORDERS.ORDDATE, s3ORDERS.ORDSTATUS, "
            mySQL = mySQL & "s3ORDERS.ORDPROGRESS, s3ORDERS.ORDTYPE, s3ORDERS.AMENDPERIOD, s3ORDERS.SALESOUTLET, s3ORDERS.LASTUPDATE, "
            mySQL = mySQL & "s3ORDERS.LASTUSER, s3ORDERS.LASTTIME, s3ORDERS.LINKORDER, s3ORDERS.LEGACYNO, s3CUSTOMER.NAME, "
            mySQL = mySQL & "s3CUSTOMER.CUSTOMERNO, s3CUSTOMERADDRESSES.*, s3SALESOUTLETS.NAME AS OUTLET, s3SALESOUTLETS.DISCOUNT, ISNULL(s3CUSTOMER.VATABLE,'False') AS VATABLE, s3CUSTOMER.TYPE "
            mySQL = mySQL & "FROM s3SALESOUTLETS RIGHT OUTER JOIN s3ORDERS ON s3SALESOUTLETS.SYSID = s3ORDERS.SALESOUTLET LEFT OUTER JOIN s3CUSTOMERADDRESSES RIGHT OUTER JOIN s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID "
            mySQL = mySQL & "WHERE (s3ORDERS.SYSID = " & CLng(iOrdNo) & ") AND (s3CUSTOMERADDRESSES.DELIVERY = 'N')"

            myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            ' A keyset cursor reports a real record count, so this test works. When several
            ' non-delivery addresses match, only the first row is read.
            If myRS.RecordCount > 0 Then

                If myRS.Fields("VATABLE").Value = True Then
                    bCalcVAT = True
                Else
                    bCalcVAT = False
                End If

                lblCustType.Text = GetCustomerType(myRS.Fields("CUSTID").Value.ToString)
                iCustTypeID = myRS.Fields("TYPE").Value
                txtCustRefNo.Text = myRS.Fields("CUSTID").Value
                txtCustNo.Text = myRS.Fields("CUSTOMERNO").Value
                txtOutlet.Text = FixNull(myRS.Fields("OUTLET").Value)
                lblCUSTID.Text = myRS.Fields("CUSTID").Value
                lblOUTLETID.Text = FixNull(myRS.Fields("SALESOUTLET").Value)
                lblOutletDisc.Text = FixNullDbl(myRS.Fields("DISCOUNT").Value)
                txtCustName.Text = myRS.Fields("NAME").Value

                sDetails = ""
                sDetails = sDetails & FixNull(myRS.Fields("CONTACTTITLE").Value) & " " & FixNull(myRS.Fields("CONTACTFORENAME").Value) & " " & FixNull(myRS.Fields("CONTACTSURNAME").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("ADDRESS1").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("ADDRESS2").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("ADDRESS3").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("ADDRESS4").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("ADDRESS5").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("POSTCODE").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("TELNO").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("MOBILE").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("FAX").Value) & vbNewLine
                sDetails = sDetails & FixNull(myRS.Fields("EMAIL").Value)
                txtCustDetails.Text = sDetails

            Else
                ' Resetting to "0" means GetCustOrders next queries customer 0 and the outlet
                ' discount is zero.
                lblCUSTID.Text = "0"
                lblOutletDisc.Text = "0"
                lblCustType.Text = ""
            End If
            myRS.Close()

            ' Refreshes the last-update details after the customer data has been loaded.
            GetUserUpdateInfo()

        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error retrieving the Customer Information.", "Error", False, False)
        End Try
    End Sub

End Class
