' Maintains an order's collection and linked-order details and re-creates handle lines from the
' bills of materials of its made-in items. ExplodeHandles reads each qualifying order row, takes
' every part that GetMyParts returns for it and opens that part's BOM children. It settles a
' door-handle and a drawer-handle code for each child, then passes them to AddExplodedItem. The
' collection checkbox, the link-order box and the customer collection box each run their own
' lookups. These share form state: bOrderLoading mutes the change handlers, lblCUSTID supplies the
' customer, and bReturnsOrder and bOrderInfoChg record what the user changed. CheckOrderForCust
' reads txtLinkOrder, so the link order has to be entered before the collection box is ticked.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Math
Imports ADODB
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraEditors.Controls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ExplodeHandles(ByVal myOrdNo As String)

        Dim rsBOMS As Recordset = Nothing
        Dim rsBOMItems As Recordset = Nothing
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The ID of the range named 'NOT REQUIRED' is fetched once. The BOM query then also
            ' matches children costed under that range, whatever range the order row has.
            Dim notRequiredRangeID As Long = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
            Dim myStockFilter As New ListBox
            Dim iCnt As Short = 0
            Dim iRangeID As Long = 0
            Dim strSQL As String = ""

            rsBOMS = New Recordset()
            rsBOMItems = New Recordset

            ' Selects this order's detail rows whose stock is made in and whose sDETEXPLODED flag
            ' is 'True'. ISNULL counts a missing flag as 'False', so those rows are skipped.
            strSQL = "SELECT *,s3ORDERHANDING.hCODE,s3ORDERDETAIL.SYSID AS ITEMID FROM s3ORDERDETAIL LEFT OUTER JOIN s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID LEFT OUTER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID WHERE (s3ORDERDETAIL.sORDERID = " & myOrdNo & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'True') AND (ISNULL(s3ORDERDETAIL.sDETEXPLODED, 'False')='True')"
            rsBOMS.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            If rsBOMS.RecordCount > 0 Then
                rsBOMS.MoveFirst()
                Do While rsBOMS.EOF = False
                    Dim bNoHanding As Boolean = False
                    ' Handle and drawer codes are kept as strings of integers, and the later "= 0"
                    ' tests compare them numerically. A null field becomes "0", which means not
                    ' set.
                    Dim sHandle As String = FixNullInt(rsBOMS.Fields("sHANDLE").Value).ToString
                    Dim sDrawer As String = FixNullInt(rsBOMS.Fields("sDRAWER").Value).ToString
                    myStockFilter = GetMyParts(FixNullInt(rsBOMS.Fields("sITEM").Value), myDad)
                    ' The order row's range limits which costing rows of each BOM child are
                    ' matched.
                    iRangeID = FixNullInt(rsBOMS.Fields("sRANGE").Value)
                    'Loopt thru all the boms for the cabinet
                    For iCnt = 0 To myStockFilter.Items.Count - 1

                        strSQL = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, s3STOCKDESCRIPTION.sOURCODE, "
                        strSQL &= "s3STOCKDESCRIPTION.sMADEIN, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
                        strSQL &= "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
                        strSQL &= "s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, "
                        strSQL &= "s3BILLOFMATERIALS.SYSID, s3STOCKRANGECOSTING.SYSID AS ITEMID, s3STOCKTYPES.sTYPECODE, "
                        strSQL &= "s3STOCKRANGECOSTING.sLISTPRICE, s3STOCKRANGECOSTING.sRANGEID, ISNULL(s3BILLOFMATERIALS.bQTY,1) AS BOMQTY, "
                        strSQL &= "ISNULL(s3BILLOFMATERIALS.bHANDING,0) AS BOMHANDING "
                        strSQL &= "FROM s3STOCKTYPES RIGHT OUTER JOIN "
                        strSQL &= "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN "
                        strSQL &= "s3STOCKSUPPLIERS AS s3STOCKSUPPLIERS LEFT OUTER JOIN "
                        strSQL &= "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID RIGHT OUTER JOIN "
                        strSQL &= "s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID ON "
                        strSQL &= "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN "
                        strSQL &= "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "
                        ' Only children whose sMADEIN is 'false' are returned, priced under either
                        ' the order row's range or the NOT REQUIRED range.
                        strSQL &= "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & myStockFilter.Items(iCnt).ToString & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'false') "
                        strSQL &= "AND (s3STOCKRANGECOSTING.sRANGEID = " & iRangeID.ToString & " OR s3STOCKRANGECOSTING.sRANGEID =" & notRequiredRangeID.ToString & ")"


                        ' One recordset object is reopened for each part. It is closed at the end
                        ' of every pass, even when empty, so the next Open starts closed.
                        rsBOMItems.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                        ' Only the current (first) row of the BOM result is read below, because
                        ' the loop never moves through rsBOMItems.
                        If rsBOMItems.RecordCount > 0 Then
                            'get the handing from the original order row....defaults to that.....(cabinet)
                            If FixNullInt(rsBOMItems.Fields("sTYPECODE").Value) = 2 Or FixNullInt(rsBOMItems.Fields("sTYPECODE").Value) = 3 Then
                                ' Fallback order: the row's own code, then the order's default
                                ' from s3ORDERINFO, then the other code. Example: handle 0,
                                ' default handle 0, drawer 5 gives handle "5" and drawer "5".
                                If sHandle = 0 Then
                                    sHandle = GetID("sDEFHANDLE", "s3ORDERINFO", "sORDERID=" & myOrdNo)
                                End If
                                If sDrawer = 0 Then
                                    sDrawer = GetID("sDEFDRAWER", "s3ORDERINFO", "sORDERID=" & myOrdNo)
                                End If
                                If sHandle = 0 Then
                                    sHandle = sDrawer
                                End If
                                If sDrawer = 0 Then
                                    sDrawer = sHandle
                                End If
                                ' Only when both codes are still zero after every fallback is the
                                ' child skipped.
                                If sHandle = 0 And sDrawer = 0 Then
                                    bNoHanding = True
                                End If
                                If bNoHanding = False Then
                                    ' The handing stored on this exact parent/child BOM link comes
                                    ' first. Its hCODE falls back to the handing joined onto the
                                    ' order row when that lookup returns an empty string.
                                    Dim iBomHandle As Long = GetID("bHANDING", "s3BILLOFMATERIALS", "bSTOCKID= " & rsBOMS.Fields("sITEM").Value.ToString & " AND bCHILD=" & rsBOMItems.Fields("bCHILD").Value.ToString)
                                    'get modified cabinet handles first
                                    Dim iBOMHanding As String = GetText("s3ORDERHANDING", "hCODE", "SYSID=" & iBomHandle.ToString)
                                    If iBOMHanding = "" Then
                                        iBOMHanding = FixNull(rsBOMS.Fields("hCODE").Value)
                                    End If
                                    ' WhichHandle's result picks the code to use: "DOOR" uses
                                    ' sHandle and "DRAW" uses sDrawer. Any other result adds no
                                    ' item.
                                    Dim handleType As String = WhichHandle(FixNull(iBOMHanding))
                                    If handleType = "DOOR" Then
                                        'This BOM Item is a CARC ITEM
                                        Dim qty As Integer = rsBOMItems.Fields("BOMQTY").Value
                                        Try
                                            Dim bomItem As Long = GetID("sITEM", "s3ORDERDETAIL", "SYSID=" & rsBOMS.Fields("ITEMID").Value.ToString)
                                            ' When the ordered item's sX in s3STOCKSTRUCTURE is
                                            ' 600 or more, one is added to the BOM quantity.
                                            ' Example: BOM qty 2 with sX 600 gives 3. Any error in
                                            ' these lookups is swallowed and leaves the BOM
                                            ' quantity as it was.
                                            If GetDbl("s3STOCKSTRUCTURE", "sX", "sSTOCKID=" & bomItem.ToString) >= 600 Then
                                                qty += 1
                                            End If
                                        Catch ex As Exception

                                        End Try

                                        ' Passes the order, the handle code, the child's range,
                                        ' the row's carcass, the quantity, the order row's ID and
                                        ' the handing found for the parent/part pair.
                                        AddExplodedItem(myOrdNo, sHandle, rsBOMItems.Fields("sRANGEID").Value.ToString, rsBOMS.Fields("sCARCASS").Value.ToString, qty.ToString, rsBOMS.Fields("ITEMID").Value.ToString, GetBOMHanding(rsBOMS.Fields("sITEM").Value.ToString, myStockFilter.Items(iCnt).ToString))
                                    End If
                                    If handleType = "DRAW" Then
                                        Dim qty As Integer = rsBOMItems.Fields("BOMQTY").Value
                                        Try
                                            Dim bomItem As Long = GetID("sITEM", "s3ORDERDETAIL", "SYSID=" & rsBOMS.Fields("ITEMID").Value.ToString)
                                            ' Same quantity rule as the door branch, applied to
                                            ' drawer handles.
                                            If GetDbl("s3STOCKSTRUCTURE", "sX", "sSTOCKID=" & bomItem.ToString) >= 600 Then
                                                qty += 1
                                            End If
                                        Catch ex As Exception

                                        End Try

                                        AddExplodedItem(myOrdNo, sDrawer, rsBOMItems.Fields("sRANGEID").Value.ToString, rsBOMS.Fields("sCARCASS").Value.ToString, qty.ToString, rsBOMS.Fields("ITEMID").Value.ToString, GetBOMHanding(rsBOMS.Fields("sITEM").Value.ToString, myStockFilter.Items(iCnt).ToString))
                                    End If

                                End If
                            End If

                        End If
                        ' The recordset is closed here before the next part is queried. The outer
                        ' catch also closes it if an error leaves it open.
                        rsBOMItems.Close()
                    Next
                    rsBOMS.MoveNext()
                Loop
            End If

            rsBOMS.Close()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' On any failure, whichever recordsets are still open are closed and the cursor is
            ' reset before the message is shown.
            If rsBOMItems IsNot Nothing AndAlso rsBOMItems.State = ObjectStateEnum.adStateOpen Then rsBOMItems.Close()
            If rsBOMS IsNot Nothing AndAlso rsBOMS.State = ObjectStateEnum.adStateOpen Then rsBOMS.Close()
            Cursor.Current = Cursors.Default
            cMsgBoxOK("Ok", "There was an Error Trying to Re-Explode the Handles. Please contact I.T. for further assistance.", "Error", False, False)
        End Try


    End Sub

    Private Sub rgCollDel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgCollDel.SelectedIndexChanged
        ' Index 0 hides the other-collection panel and index 1 shows it. Any other index leaves
        ' the panel as it is.
        If rgCollDel.SelectedIndex = 0 Then
            'DEL
            pCollectionOther.Visible = False
        End If
        If rgCollDel.SelectedIndex = 1 Then
            'Col
            pCollectionOther.Visible = True
        End If

    End Sub

    Private Sub txtCustCollection_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustCollection.ButtonClick
        CheckCustCollection()
    End Sub

    Private Sub txtCustCollection_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustCollection.KeyDown
        ' Only Enter starts the lookup. Other keys just edit the text.
        If e.KeyCode = Keys.Enter Then
            CheckCustCollection()
        End If
    End Sub

    Private Sub txtCustCollection_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustCollection.EditValueChanged
    End Sub
    Private Sub CheckCustCollection()
        ' Blank or whitespace-only text skips the lookup entirely.
        If Not Trim(txtCustCollection.Text) = "" Then
            Dim customerId As Long = 0
            Cursor.Current = Cursors.WaitCursor
            Dim strSQL As String = "SELECT s3CUSTOMERADDRESSES.SYSID AS ID, s3CUSTOMER.CUSTOMERNO AS [CustNo], s3CUSTOMER.ACCOUNTNO AS [AccNo], s3CUSTOMER.NAME AS Customer, "
            strSQL &= "s3CUSTOMERADDRESSES.ADDRESS1 as [Address1], s3CUSTOMERADDRESSES.POSTCODE as [Post Code] "
            strSQL &= "FROM s3CUSTOMER LEFT OUTER JOIN "
            strSQL &= "s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID "
            ' Val turns the text into a number for the customer ID match. Example: "12AB" matches
            ' customer 12, while "AB12" gives 0. The same text is also matched anywhere inside
            ' number, account, name or postcode, and only delivery addresses ('Y') are listed.
            strSQL &= "WHERE (s3CUSTOMERADDRESSES.DELIVERY = 'Y') AND (s3CUSTOMERADDRESSES.CUSTOMERID = " & Val(txtCustCollection.Text).ToString & " OR "
            strSQL &= "s3CUSTOMER.CUSTOMERNO LIKE '%" & CheckString(txtCustCollection.Text) & "%' OR "
            strSQL &= "s3CUSTOMER.ACCOUNTNO LIKE '%" & CheckString(txtCustCollection.Text) & "%' OR "
            strSQL &= "s3CUSTOMER.NAME LIKE '%" & CheckString(txtCustCollection.Text) & "%' OR "
            strSQL &= "s3CUSTOMERADDRESSES.POSTCODE LIKE '%" & CheckString(txtCustCollection.Text) & "%') ORDER BY s3CUSTOMER.NAME"
            customerId = ShowLookupGrid(myDad, strSQL, txtCustCollection, "Customer", "ID", True)

            ' The lookup returns the address SYSID aliased as ID. Zero leaves the previous
            ' collection address ID in the label.
            If Not customerId = 0 Then
                lblCOLLDELID.Text = customerId
            End If
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub chkCollection_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCollection.CheckedChanged
        ' Ignored while an order is loading, so filling the form does not count as a user change.
        If Not bOrderLoading Then

            bOrderInfoChg = True
            If chkCollection.Checked = True Then
                Dim bCheckOK As Boolean = False
                'Check Order No and Linked order
                If CheckOrderForCust() = True Then
                    bCheckOK = True
                    chkCollection.Checked = False
                    cMsgBoxOK("Ok", "The Link Order No you have Entered is not a valid one for the Customer.", "Link No Error", False, False)
                End If
                If bCheckOK = False Then
                    If Not txtActDelDate.Text = "" Then
                        ' The collection date is set to 28 days after the actual delivery date,
                        ' for example day 1 becomes day 29. It is left untouched when there is no
                        ' delivery date.
                        txtCollectDate.Text = CDate(txtActDelDate.Text).AddDays(28)
                    End If
                    bReturnsOrder = True
                    pCollection.Visible = True
                    pCollectDate.Visible = True
                    pCredit.Visible = True
                End If
            Else
                bReturnsOrder = False
                pCredit.Visible = False
                pCollection.Visible = False
                pCollectDate.Visible = False
            End If
        End If

    End Sub

    Private Sub chkCollection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCollection.Click
    End Sub
    ''' <summary>
    ''' Returns True when the check fails. It looks for an order whose SYSID equals txtLinkOrder,
    ''' belongs to the customer in lblCUSTID and is dated within the last six months. An empty link
    ''' text therefore fails.
    ''' </summary>
    Private Function CheckOrderForCust() As Boolean
        Dim strSQL As String = ""
        Dim rsOrds As New Recordset
        Dim bCheckOK As Boolean = False
        strSQL = "SELECT s3ORDERS.SYSID AS"
        strSQL &= " ORDERNO, s3ORDERS.ORDDATE, s3SALESOUTLETS.NAME AS OUTLET, s3CUSTOMER.NAME FROM s3SALESOUTLETS RIGHT OUTER JOIN s3CUSTOMER ON s3SALESOUTLETS.SYSID = s3CUSTOMER.RETAILOUTLET RIGHT OUTER JOIN s3ORDERS ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID"
        strSQL &= " WHERE s3CUSTOMER.SYSID=" & lblCUSTID.Text
        ' Dates use month-first format, and quotes in the link text are doubled before it goes
        ' into the SQL.
        strSQL &= " AND s3ORDERS.ORDDATE>='" & Format(Now.AddMonths(-6), "MM/dd/yyyy") & "' AND s3ORDERS.SYSID = '" & Replace(txtLinkOrder.Text, "'", "''") & "' ORDER BY ORDERNO DESC"

        rsOrds.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rsOrds.RecordCount < 1 Then
            bCheckOK = True
        End If
        rsOrds.Close()
        CheckOrderForCust = bCheckOK
    End Function
    Private Sub txtLinkOrder_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtLinkOrder.ButtonClick
        SearchLinkOrders()
    End Sub

    Private Sub txtLinkOrder_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLinkOrder.EditValueChanged
    End Sub

    Private Sub txtLinkOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLinkOrder.KeyDown
        ' Enter with an empty box does nothing. The button, by contrast, searches with no
        ' order-number filter.
        If Not txtLinkOrder.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                'tapped [Enter] Key
                SearchLinkOrders()
            End If
        End If
    End Sub
    Private Sub SearchLinkOrders()
        Dim strSQL As String = ""
        Dim strFil As String = ""
        If Not txtLinkOrder.Text = "" Then
            'Do Search Just for OrderNo
            strFil = " AND s3ORDERS.SYSID LIKE '" & Replace(txtLinkOrder.Text, "'", "''") & "%'"
        End If
        strSQL = "SELECT s3ORDERS.SYSID AS ID, s3ORDERS.SYSID AS [SO No], s3ORDERS.ORDDATE as [Order Date], s3SALESOUTLETS.NAME AS Outlet, s3CUSTOMER.NAME as Name FROM s3SALESOUTLETS RIGHT OUTER JOIN s3CUSTOMER ON s3SALESOUTLETS.SYSID = s3CUSTOMER.RETAILOUTLET RIGHT OUTER JOIN s3ORDERS ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID"
        strSQL &= " WHERE s3CUSTOMER.SYSID=" & lblCUSTID.Text
        ' The search looks back twelve months but CheckOrderForCust accepts only six. An order
        ' picked here that is six to twelve months old fails when collection is ticked.
        strSQL &= " AND s3ORDERS.ORDDATE>='" & Format(Now.AddMonths(-12), "MM/dd/yyyy") & "'" & strFil
        ' The order currently open is left out so it cannot be linked to itself.
        strSQL &= " AND (s3ORDERS.SYSID <>" & iOrdNo & ")"
        strSQL &= " ORDER BY s3ORDERS.ORDDATE DESC"
        Dim customerId As Long = 0

        customerId = ShowLookupGrid(myDad, strSQL, txtLinkOrder, "SO No", "ID", True)

    End Sub

    Private Sub GridViewOrdItems_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewOrdItems.CellValueChanged
        If Not bOrderLoading Then

            ' Only the returned column is saved straight to the database. The row ID comes from
            ' the focused row, so the edited row is assumed to be the focused one.
            If e.Column.Name = "colReturned" Then
                Try
                    ' The new value is quoted, with embedded quotes doubled, and written to
                    ' sRETURNED of that detail row.
                    UpdateData("s3ORDERDETAIL", "sRETURNED", "'" & Replace(e.Value.ToString, "'", "''") & "'", "SYSID=" & GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "ID").ToString)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error setting the items returned status.", "Error", False, False)
                End Try
            End If
        End If
    End Sub

    Private Sub GridViewOrdItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewOrdItems.DoubleClick
        ' Negative handles belong to group or new-item rows rather than data rows, so PopItem only
        ' runs for a real item.
        If GridViewOrdItems.FocusedRowHandle >= 0 Then
            PopItem()
        End If

    End Sub
End Class
