' Shows live orders whose progress step is at least 3 and whose delivery date falls in a chosen
' window, narrowed by order type, main type and sales outlet, so that purchase orders can be
' collated from them. FormStart fills the filter controls and the date range, then clicks the
' refresh button. The button's handler turns each filter into an SQL fragment and hands them to
' PopList, which runs the query and fills the list view. Clicking an order clears the item arrays
' and calls ShowSingle. ViewOrderDetail resets arrPOITEMS and arrALLOCATEDITEMS, relabels the tabs
' and sets myPOType before it calls GetOrdDetail. Both column-sort routines share sortColumn.
Partial Public Class frmPOCollation
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' Sales outlet filter; the text "ALL" leaves the query unfiltered by outlet.
    ''' </summary>
    Friend WithEvents cboxSOutlets As System.Windows.Forms.ComboBox

#End Region


    ''' <summary>
    ''' Disposal sets bPOCollation1 on this menu back to False.
    ''' </summary>
    Public mymum As myPurchasingMenu        'Var for the menu system that gives it access
    ''' <summary>
    ''' Every query here runs on this form's myConnection.
    ''' </summary>
    Public myDad As frmBellerophon            'Var giving access to the parent form
    Public MainForm As Form

    ''' <summary>
    ''' ViewOrderDetail resets this and arrALLOCATEDITEMS to zero-length arrays, not Nothing.
    ''' </summary>
    Private arrPOITEMS() As POITEMS         'Create an array To store PO items
    Dim arrALLOCATEDITEMS() As ALLOCATEDITEMS 'Create array to store items to be ordered

#Region " Form Constructors "

    ''' <summary>
    ''' If mymum was never set, the property access throws and the empty Catch swallows it, so
    ''' closing the form never raises an error.
    ''' </summary>
    Private Sub frmPOCollation_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        Try
            mymum.bPOCollation1 = False ' ME.DISPOSE ON FORM CLOSURE
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Despite its name, this handles Load and runs once before the form is first shown.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'This sets the icon and colour scheme for the form
        s3GBCode.Skin(Me)


    End Sub
#End Region

#Region " Form Control Procedures "

    ''' <summary>
    ''' Steps run in a fixed order. The order type combo must be filled before Items(0) is read,
    ''' which throws if it is empty. dtpFrom must be set before CalcDTPs derives dtpTo from it.
    ''' PerformClick then runs the first query with these values.
    ''' </summary>
    Public Sub FormStart()
        iNOTREQ = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
        tcFactOrders.TabPages.Clear()
        PopOrdType(cboxOrdType)
        cboxOrdType.Text = cboxOrdType.Items(0)

        dtpFrom.Value = Now

        CalcDTPs()
        btnRefreshList.PerformClick()

    End Sub
    ''' <summary>
    ''' Each filter argument is an SQL fragment that starts with AND, or is empty. They are joined
    ''' straight onto the WHERE clause, so each must carry its own spacing. The shown caller passes
    ''' an empty order number filter.
    ''' </summary>
    Private Sub PopList(ByRef MyOrdTypeFilter As String, ByRef myOrderNoFilter As String, ByRef myDateFilter As String, ByRef myMainType As String, ByVal myOutlet As String)
        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset

        Dim intItemCount As Integer
        Dim myFontReg As Font


        Dim myLVItem As ListViewItem
        Dim intCount As Integer             'Loop counter
        Dim rs2 As New ADODB.Recordset
        Dim sCARCCOLOUR As String

        sSQL = ""
        sCARCCOLOUR = ""
        myFontReg = lviewFactOrders.Font
        intItemCount = 0


        Try
            'Get details on the orders to be displayed in the list
            sSQL = "SELECT DISTINCT s3ORDERS.SYSID AS ORDERNO, s3COLOURS.cDESCRIPTION AS CARCCOLOUR, "
            sSQL = sSQL & "s3ORDERINFO.sACTDATE AS DELDATE, s3COLOURS.cCOLOR AS COLOUR, "
            sSQL = sSQL & "s3ORDERPROGRESS.oORDER AS ORDPROG, s3ORDERTYPELEVEL3.lDESC AS ORDTYPE, "
            sSQL = sSQL & "s3ORDERSTATUS.SYSID AS ORDSTATID, s3ORDERPROGRESS.SYSID AS ORDPROGID, "
            sSQL = sSQL & "s3ORDERTYPELEVEL1.lDESC AS KBB, "
            sSQL = sSQL & "ISNULL(s3CUSTOMER.NAME,'') AS NAME, s3SALESOUTLETS.NAME AS OUTLET, "
            sSQL = sSQL & "ISNULL(s3ORDERS.sMRP,'False') AS MRP,ISNULL(s3ORDERS.DOORSPURCH,'False') AS DOORSPURCH, "
            sSQL = sSQL & "ISNULL(s3ORDERS.APPLPURCH,'False') AS APPLPURCH,ISNULL(s3ORDERS.OTHERPURCH,'False') AS OTHERPURCH, "
            sSQL = sSQL & "s3ORDERTYPELEVEL4.lDESC, s3ORDERFOCREASONS.fCODE "
            sSQL = sSQL & "FROM s3CUSTOMER RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERS LEFT OUTER JOIN "
            sSQL = sSQL & "s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID LEFT OUTER JOIN "
            sSQL = sSQL & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN "
            sSQL = sSQL & "s3ORDERTYPELEVEL4 LEFT OUTER JOIN "
            sSQL = sSQL & "s3ORDERFOCREASONS RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERTYPE ON s3ORDERFOCREASONS.SYSID = s3ORDERTYPE.sReason1 ON "
            sSQL = sSQL & "s3ORDERTYPELEVEL4.SYSID = s3ORDERTYPE.sLEVEL4 LEFT OUTER JOIN "
            sSQL = sSQL & "s3ORDERTYPELEVEL1 ON s3ORDERTYPE.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID ON "
            sSQL = sSQL & "s3ORDERS.SYSID = s3ORDERTYPE.sORDID LEFT OUTER JOIN "
            sSQL = sSQL & "s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID LEFT OUTER JOIN "
            sSQL = sSQL & "s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID LEFT OUTER JOIN "
            sSQL = sSQL & "s3COLOURS RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERINFO ON s3COLOURS.SYSID = s3ORDERINFO.sDEFCARC ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN "
            sSQL = sSQL & "s3STOCKDESCRIPTION RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID "
            ' cnstLIVEORDER limits the list to live orders, and oORDER >= 3 skips orders whose
            ' progress step is below 3.
            sSQL = sSQL & "WHERE (s3ORDERSTATUS.SYSID = " & cnstLIVEORDER & ") AND (s3ORDERPROGRESS.oORDER >=3) "
            sSQL = sSQL & MyOrdTypeFilter & myOrderNoFilter & myDateFilter & myMainType & myOutlet
            ' AND binds tighter than OR, so any order with sMRP='True' is listed whatever its
            ' status, progress, dates or filters.
            sSQL = sSQL & "OR s3ORDERS.sMRP='True' "
            sSQL = sSQL & "ORDER BY DELDATE"

            ' A keyset cursor gives a real RecordCount, which the loop below needs. A forward-only
            ' cursor would report -1.
            rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            lviewFactOrders.Items.Clear()
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                For intCount = 1 To rs.RecordCount

                    Dim strMySOrderNo$ = "SO"
                    Dim purchDoors = ""
                    Dim purchApplian = ""
                    Dim purchOth = ""
                    Dim bDisplay As Boolean = False

                    strMySOrderNo &= rs.Fields("ORDERNO").Value.ToString

                    myLVItem = New ListViewItem(strMySOrderNo)

                    ' Free-of-charge orders with reason TOFOLL show yellow-green. The MRP check
                    ' below runs later and overrides this with blue.
                    If FixNull(rs.Fields("fCODE").Value) = "TOFOLL" And FixNull(rs.Fields("lDESC").Value) = "FOC" Then
                        myLVItem.ForeColor = Color.YellowGreen
                    Else
                        myLVItem.ForeColor = lviewFactOrders.ForeColor
                    End If

                    ' A missing delivery date gives an empty cell, so the column positions stay
                    ' aligned.
                    If rs.Fields("DELDATE").Value Is System.DBNull.Value Then
                        myLVItem.SubItems.Add("")

                    Else
                        myLVItem.SubItems.Add(rs.Fields("DELDATE").Value)

                    End If

                    ' Service orders are shown in bold, whatever their colour.
                    If FixNull(rs.Fields("ORDTYPE").Value) = "SERVICE" Then
                        myLVItem.Font = New Font(lviewFactOrders.Font, FontStyle.Bold)
                    End If

                    If rs.Fields("MRP").Value = True Then
                        myLVItem.ForeColor = Color.Blue
                    End If

                    ' Columns are added in a fixed order: order no, date, name, outlet, doors,
                    ' appliances, other, type. Sort column indexes depend on this order.
                    myLVItem.SubItems.Add(rs.Fields("NAME").Value)
                    myLVItem.SubItems.Add(FixNull(rs.Fields("OUTLET").Value))

                    ' ISNULL in the query turns missing purchase flags into 'False', so these
                    ' comparisons never meet DBNull.
                    If rs.Fields("DOORSPURCH").Value = True Then
                        purchDoors = "Y"
                    End If
                    If rs.Fields("APPLPURCH").Value = True Then
                        purchApplian = "Y"
                    End If
                    If rs.Fields("OTHERPURCH").Value = True Then
                        purchOth = "Y"
                    End If

                    myLVItem.SubItems.Add(purchDoors)
                    myLVItem.SubItems.Add(purchApplian)
                    myLVItem.SubItems.Add(purchOth)

                    myLVItem.SubItems.Add(FixNull(rs.Fields("ORDTYPE").Value))

                    ' With Ignore ticked, an order is hidden only when both doors and appliances
                    ' are marked Y. Doors Y with appliances blank is still shown.
                    If chkboxIgnore.Checked = True Then
                        If purchDoors = "Y" And purchApplian = "Y" Then
                            bDisplay = False
                        Else
                            bDisplay = True
                        End If
                    Else
                        bDisplay = True
                    End If

                    If bDisplay = True Then
                        lviewFactOrders.Items.AddRange(New ListViewItem() {myLVItem})
                    End If

                    rs.MoveNext()

                Next
                ' The count is taken from the list, not the recordset, so it leaves out rows
                ' hidden by the Ignore box.
                lblOrderCount.Text = " Orders (" & lviewFactOrders.Items.Count.ToString & ")"
            Else
                lblOrderCount.Text = " Orders (0)"
            End If
            rs.Close()

        Catch ex As Exception
            ' Items added before the error stay in the list. The recordset is closed only if it is
            ' still open.
            s3GBCode.cMsgBoxOK("Ok", "Error Populating the Orders List.", "Error", False, False)
            If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Counts the order's lines that have no PO number (null or 0), are not exploded, and whose
    ''' item has at least one bill-of-materials child with sMADEIN 'FALSE'. It returns True only
    ''' when that count is zero. CLng throws unless myOrderNo is numeric, so pass the number without
    ''' the SO prefix.
    ''' </summary>
    Private Function IsFullyOrdered(ByVal myOrderNo As String) As Boolean

        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset

        Dim fullyOrdered As Boolean = False

        'Count the order items that still need purchasing
        sSQL = "SELECT COUNT(SYSID) as ITEMS from s3ORDERDETAIL WHERE sORDERID=" & CLng(myOrderNo) & " and (sPONO is null or sPONO =0) AND (ISNULL(sEXPLODED, 'False') = 'False') and (SELECT COUNT(bm.SYSID) from s3BILLOFMATERIALS bm INNER JOIN s3STOCKDESCRIPTION sd ON bm.bCHILD =sd.sSTOCKID WHERE bm.bSTOCKID=s3ORDERDETAIL.sITEM and sd.sMADEIN='FALSE')>0"
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        ' COUNT without GROUP BY always returns one row, so the Else branch does not run in
        ' practice.
        If rs.RecordCount > 0 Then
            If rs.Fields("ITEMS").Value > 0 Then
                fullyOrdered = False
            Else
                fullyOrdered = True
            End If
        Else
            'no purchase items to order
        End If

        rs.Close()

        Return fullyOrdered

    End Function

    ''' <summary>
    ''' Moves the To date off a weekend onto the following Monday. Saturday plus 2 gives Monday, and
    ''' Sunday plus 1 gives Monday. Weekdays are kept as they are, and so is the time of day.
    ''' </summary>
    Private Sub CalcDTPs()
        Dim tmpDate As Date = dtpFrom.Value.AddDays(0)
        If tmpDate.DayOfWeek = DayOfWeek.Saturday Then tmpDate = tmpDate.AddDays(2)
        If tmpDate.DayOfWeek = DayOfWeek.Sunday Then tmpDate = tmpDate.AddDays(1)
        dtpTo.Value = tmpDate
    End Sub

    ''' <summary>
    ''' The button is disabled and repainted first, because the query runs on the UI thread and
    ''' would otherwise block the label change.
    ''' </summary>
    Private Sub btnRefreshList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshList.Click
        btnRefreshList.Enabled = False
        btnRefreshList.Text = "Generating List..."
        btnRefreshList.Update()

        Dim myDateFilter As String
        Dim myMainType As String = ""
        Dim myOrdType As String = ""
        Dim myOutlet As String = ""

        ' Dates are written as MM/dd/yyyy text with the time dropped, so the window runs from the
        ' From day to the To day.
        myDateFilter = "AND (s3ORDERINFO.sACTDATE >= '" & Format(dtpFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & Format(dtpTo.Value, "MM/dd/yyyy") & "') "

        If cboxSOutlets.Text = "ALL" Then
            myOutlet = ""
        Else
            ' Single quotes are doubled so that a name such as A'B becomes A''B and stays valid
            ' inside the SQL literal.
            myOutlet = " AND s3SALESOUTLETS.NAME='" & Replace(cboxSOutlets.Text, "'", "''") & "'"
        End If

        If cboxMainType.Text = "ALL" Then
            myMainType = ""
        Else
            myMainType = "AND s3ORDERTYPELEVEL1.lDESC='" & Replace(cboxMainType.Text, "'", "''") & "' "
        End If

        If cboxOrdType.Text = "ALL" Then
            myOrdType = ""
        Else
            myOrdType = "AND s3ORDERTYPELEVEL3.lDESC='" & Replace(cboxOrdType.Text, "'", "''") & "' "
        End If

        PopList(myOrdType, "", myDateFilter, myMainType, myOutlet)

        btnRefreshList.Enabled = True
        btnRefreshList.Text = "Refresh List"

    End Sub

    ''' <summary>
    ''' Clicks that leave nothing selected are ignored. The arrays are cleared before ShowSingle
    ''' runs.
    ''' </summary>
    Private Sub lviewFactOrders_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lviewFactOrders.Click
        If lviewFactOrders.SelectedItems.Count > 0 Then
            ClearArrays()
            ShowSingle()
        End If
    End Sub

    ''' <summary>
    ''' A new column starts ascending and a repeated click flips the order. sortColumn is shared
    ''' with SortListView, so mixing the two changes which click counts as repeated.
    ''' </summary>
    Private Sub lviewFactOrders_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lviewFactOrders.ColumnClick
        ' Determine whether the column is the same as the last column clicked.
        If e.Column <> sortColumn Then
            ' Set the sort column to the new column.
            sortColumn = e.Column
            ' Set the sort order to ascending by default.
            lviewFactOrders.Sorting = Windows.Forms.SortOrder.Ascending
        Else
            ' Determine what the last sort order was and change it.
            If lviewFactOrders.Sorting = Windows.Forms.SortOrder.Ascending Then
                lviewFactOrders.Sorting = Windows.Forms.SortOrder.Descending
            Else
                lviewFactOrders.Sorting = Windows.Forms.SortOrder.Ascending
            End If
        End If
        ' Call the sort method to manually sort
        lviewFactOrders.Sort()

        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        'object.

        lviewFactOrders.ListViewItemSorter = New s3GBCode.ListViewItemComparer(e.Column, lviewFactOrders.Sorting)
    End Sub

    ''' <summary>
    ''' Same toggle as the column click handler, except that a newly chosen column starts
    ''' descending.
    ''' </summary>
    Private Sub SortListView(ByRef myListView As ListView, ByRef MyCol As Integer)
        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        ' object. Setting this property immediately sorts the
        ' ListView using the ListViewItemComparer object.

        ' Determine whether the column is the same as the last column clicked.
        If MyCol <> sortColumn Then
            ' Set the sort column to the new column.
            sortColumn = MyCol
            ' Set the sort order to descending by default.
            myListView.Sorting = Windows.Forms.SortOrder.Descending
        Else
            ' Determine what the last sort order was and change it.
            If myListView.Sorting = Windows.Forms.SortOrder.Descending Then
                myListView.Sorting = Windows.Forms.SortOrder.Ascending
            Else
                myListView.Sorting = Windows.Forms.SortOrder.Descending
            End If
        End If
        ' Call the sort method to manually sort
        myListView.Sort()

        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        'object.

        myListView.ListViewItemSorter = New s3GBCode.ListViewItemComparer(MyCol, myListView.Sorting)
    End Sub

    ''' <summary>
    ''' Relabelling TabPages(1) throws unless at least two tab pages exist. FormStart clears all the
    ''' tabs, so they must be added back before this is called. myPOType is set before GetOrdDetail
    ''' runs.
    ''' </summary>
    Private Sub ViewOrderDetail(ByVal myOrdNo As String)
        ReDim arrPOITEMS(-1)
        ReDim arrALLOCATEDITEMS(-1) ' Clears the array for holding the order items
        pOrderNo.Visible = True
        btGeneratePO.Enabled = True
        tcFactOrders.TabPages(0).Text = "Order No. SO" & myOrdNo
        tcFactOrders.TabPages(1).Text = "Items for SO" & myOrdNo
        myPOType = "SINGLE"

        GetOrdDetail(myOrdNo)
    End Sub


#End Region

End Class
