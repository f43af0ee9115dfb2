' Loads the factory order list and handles the form's lifecycle around it. FormStart fills the
' order-type box, sets a date window from today through CalcDTPs, then calls PopList. PopList
' builds one SQL query, adds the filter fragments it is given, and turns each row into a coloured
' ListView item. The refresh button rebuilds the same filters from the form's controls. Column
' clicks re-sort the list through the shared sortColumn field, and ViewFactoryOrderDetail opens a
' single order.
Option Strict Off
Option Explicit On
Partial Public Class frmFactOrders2
    Inherits System.Windows.Forms.Form

    Private Sub frmFactOrders2_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Each cleanup step has its own Try, so a failure clearing the parent's flag does not stop
        ' DelUserScreen from running.
        Try
            Me.mymum.bFactOrders = False
        Catch ex As Exception
        End Try
        Try
            DelUserScreen(Me.Tag, Me.myDad, 0)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Despite its name, this handles Load, so the skin is applied once when the form first loads.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
    Public Sub FormStart()
        PopOrdType(Me.cboxOrdType)
        Me.cboxOrdType.Text = "ALL"
        Me.dtpFrom.Value = Now
        ' CalcDTPs reads dtpFrom, so dtpFrom must be set first; the date filter below then covers
        ' today through the computed end date, both ends inclusive.
        Call CalcDTPs()
        Call PopList("", "", "AND (s3ORDERINFO.sACTDATE >= '" & Format(Me.dtpFrom.Value, "MM/dd/yyyy") & "') " & _
            "AND (s3ORDERINFO.sACTDATE <= '" & Format(Me.dtpTo.Value, "MM/dd/yyyy") & "') ", "")
    End Sub
    ''' <summary>
    ''' Each filter argument is appended directly after the WHERE clause, so a non-empty fragment
    ''' must begin with "AND"; an empty string adds nothing to the query.
    ''' </summary>
    Private Sub PopList(ByRef MyOrdTypeFilter As String, ByRef myOrderNoFilter As String, ByRef myDateFilter As String, ByRef myMainType As String)
        Dim myRS As New ADODB.Recordset
        Dim mySQL As String = ""
        Dim myOrdNo As String
        Dim myColour As System.Drawing.Color
        Dim myBackColour As System.Drawing.Color
        Dim myTextColour As System.Drawing.Color
        Dim myGUID As String = ""
        Dim myUnits As Short = 0
        Dim myDelDateRS As New ADODB.Recordset
        'get the del date of orders
        Dim myFont As Font = Me.lviewFactOrders.Font
        Try
            mySQL = "SELECT DISTINCT  s3ORDERS.SYSID AS ORDERNO, s3COLOURS.cDESCRIPTION AS CARCCOLOUR, "
            mySQL = mySQL & "s3ORDERINFO.sACTDATE AS DELDATE, "
            ' Units is the total quantity of the order's detail lines whose stock type code is
            ' '1'. ISNULL turns an order with no such lines into 0 instead of NULL.
            mySQL = mySQL & "ISNULL((SELECT SUM(s3ORDERDETAIL.sQTY) AS Units "
            mySQL = mySQL & "FROM s3orderdetail INNER JOIN "
            mySQL = mySQL & "s3stockdescription ON s3orderdetail.sitem=s3stockdescription.sstockid inner join s3stocktypes on s3stockdescription.sstocktype=s3stocktypes.sysid "
            mySQL = mySQL & "where (s3stocktypes.stypecode='1') and s3orderdetail.sorderid=s3orders.sysid "
            mySQL = mySQL & "group by s3orderdetail.sorderid),0) as Units, "
            mySQL = mySQL & "s3COLOURS.cCOLOR AS COLOUR, "
            mySQL = mySQL & "s3ORDERPROGRESS.oORDER AS ORDPROG, s3ORDERTYPELEVEL3.lDESC AS ORDTYPE, "
            mySQL = mySQL & "s3ORDERSTATUS.SYSID AS ORDSTATID, s3ORDERPROGRESS.SYSID AS ORDPROGID, "
            mySQL = mySQL & "s3ORDERTYPELEVEL1.lDESC AS KBB "
            mySQL = mySQL & "FROM s3ORDERTYPELEVEL1 RIGHT OUTER JOIN "
            mySQL = mySQL & "s3ORDERTYPE ON s3ORDERTYPELEVEL1.SYSID = s3ORDERTYPE.sLEVEL1 RIGHT OUTER JOIN "
            mySQL = mySQL & "s3ORDERS LEFT OUTER JOIN "
            mySQL = mySQL & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID LEFT OUTER JOIN "
            mySQL = mySQL & "s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID LEFT OUTER JOIN "
            mySQL = mySQL & "s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID LEFT OUTER JOIN "
            mySQL = mySQL & "s3COLOURS RIGHT OUTER JOIN "
            mySQL = mySQL & "s3ORDERINFO ON s3COLOURS.SYSID = s3ORDERINFO.sDEFCARC ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN "
            mySQL = mySQL & "s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID "

            Dim myOption As String = ""
            ' When ticked, completed orders are added to the status OR list; otherwise only live
            ' and delivered orders whose progress order is above 2 are returned.
            If Me.chkShowComp.Checked Then
                myOption = " OR s3ORDERSTATUS.SYSID =" & cnstCOMPORDER
            End If
            mySQL = mySQL & "WHERE (s3ORDERPROGRESS.oORDER >2) AND (s3ORDERSTATUS.SYSID = " & cnstLIVEORDER & " OR " & _
            "s3ORDERSTATUS.SYSID=" & cnstDELIVERED & myOption & ") "
            mySQL = mySQL & MyOrdTypeFilter & myOrderNoFilter & myDateFilter & myMainType

            mySQL = mySQL & "ORDER BY UNITS DESC"
            ' Cursor type 1 is a keyset cursor, which gives a real RecordCount; the loop below
            ' depends on that count.
            myRS.Open(mySQL, Me.myDad.myConnection, 1, -1)
            Me.lviewFactOrders.Items.Clear()
            ' An empty result still clears the list and sets the count label to zero.
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                Me.lblOrderCount.Text = " Orders (" & myRS.RecordCount.ToString & ")"
                For i As Short = 1 To myRS.RecordCount
                    myUnits = myRS.Fields("UNITS").Value
                    Dim myStatus As String = ""
                    myTextColour = System.Drawing.Color.Black
                    myBackColour = System.Drawing.Color.MistyRose
                    myStatus = ""
                    ' The row's colours come from the status string. Any status not matched below
                    ' keeps the default black on MistyRose, the same as "No Status".
                    myStatus = CheckItemStatus(myRS.Fields("ORDERNO").Value)
                    If myStatus = "Despatched" Then
                        myTextColour = System.Drawing.Color.White
                        myBackColour = System.Drawing.Color.DeepSkyBlue
                    End If
                    If myStatus = "Awaiting Delivery" Then
                        myTextColour = System.Drawing.Color.White
                        myBackColour = System.Drawing.Color.LightBlue
                    End If
                    If myStatus = "Picked" Then
                        myTextColour = System.Drawing.Color.White
                        myBackColour = System.Drawing.Color.Red
                    End If
                    If myStatus = "Assembled" Then
                        myTextColour = System.Drawing.Color.White
                        myBackColour = System.Drawing.Color.Orange
                    End If
                    If myStatus = "Packed" Then
                        myTextColour = System.Drawing.Color.White
                        myBackColour = System.Drawing.Color.LimeGreen
                    End If
                    If myStatus = "No Status" Then
                        myTextColour = System.Drawing.Color.Black
                        myBackColour = System.Drawing.Color.MistyRose
                    End If
                    myOrdNo = "SO"
                    ' A NULL colour value falls back to MistyRose; otherwise the stored integer is
                    ' read as an ARGB colour for the carcass colour cell.
                    If myRS.Fields("COLOUR").Value Is DBNull.Value Then
                        myColour = System.Drawing.Color.MistyRose
                    Else
                        myColour = System.Drawing.Color.FromArgb(myRS.Fields("COLOUR").Value)
                    End If
                    myOrdNo = myOrdNo & myRS.Fields("ORDERNO").Value.ToString
                    myGUID = FixNull(myRS.Fields("CARCCOLOUR").Value)
                    Dim myItem As New System.Windows.Forms.ListViewItem(myOrdNo)
                    ' This is turned off so the carcass colour cell can keep its own back colour
                    ' instead of taking the row's colours.
                    myItem.UseItemStyleForSubItems = False
                    myItem.SubItems.Add(myGUID, System.Drawing.Color.MidnightBlue, myColour, myFont)
                    ' Units are padded to three digits, so 7 becomes "007" and a text sort puts it
                    ' before "012".
                    myItem.SubItems.Add(Format(myUnits, "000"))
                    If myRS.Fields("DELDATE").Value Is DBNull.Value Then
                        myItem.SubItems.Add("")
                    Else
                        myItem.SubItems.Add(myRS.Fields("DELDATE").Value)
                    End If
                    myItem.ForeColor = myTextColour
                    myItem.BackColor = myBackColour
                    Me.lviewFactOrders.Items.AddRange(New System.Windows.Forms.ListViewItem() {myItem})
                    myRS.MoveNext()
                Next
            Else
                Me.lblOrderCount.Text = " Orders (0)"
            End If
            myRS.Close()
        Catch ex As Exception
            ' The recordset is closed only if it opened, because the error may come before Open
            ' succeeds.
            If myRS.State = ADODB.ObjectStateEnum.adStateOpen Then myRS.Close()
            cMsgBoxOK("Ok", "Error Populating the Factory Order List.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the end date two days after the start and moves it off a weekend. For example, a
    ''' Thursday start gives Saturday, which moves to Monday. A Friday start gives Sunday, which
    ''' also moves to Monday. A Wednesday start stays on Friday.
    ''' </summary>
    Private Sub CalcDTPs()
        Dim TryDate As Date
        TryDate = dtpFrom.Value.AddDays(2)
        If TryDate.DayOfWeek = DayOfWeek.Saturday Then TryDate = TryDate.AddDays(2)
        If TryDate.DayOfWeek = DayOfWeek.Sunday Then TryDate = TryDate.AddDays(1)
        dtpTo.Value = TryDate
    End Sub
    Private Sub btnRefreshList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshList.Click
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The refresh timer and the button are both disabled while the list rebuilds, then enabled
        ' again at the end.
        Me.tRefresh.Enabled = False
        Me.btnRefreshList.Enabled = False
        Me.btnRefreshList.Text = "Generating List..."
        ' Repaints the button right away, so "Generating List..." shows before the blocking query
        ' runs.
        Me.btnRefreshList.Update()
        Dim myOrderType As String = ""
        Dim myMainType As String = ""
        If Me.cboxOrdType.Text = "ALL" Then
            myOrderType = ""
        Else
            ' Single quotes in the chosen text are doubled so the value stays inside its SQL
            ' string literal.
            myOrderType = "AND s3ORDERTYPELEVEL3.lDESC='" & Replace(Me.cboxOrdType.Text, "'", "''") & "' "
        End If
        If Me.cboxMainType.Text = "ALL" Then
            Call PopList(myOrderType, "", "AND (s3ORDERINFO.sACTDATE >= '" & Format(Me.dtpFrom.Value, "MM/dd/yyyy") & "') " & _
            "AND (s3ORDERINFO.sACTDATE <= '" & Format(Me.dtpTo.Value, "MM/dd/yyyy") & "') ", "")
        Else
            myMainType = "AND s3ORDERTYPELEVEL1.lDESC='" & Replace(Me.cboxMainType.Text, "'", "''") & "'"
            Call PopList(myOrderType, "", "AND (s3ORDERINFO.sACTDATE >= '" & Format(Me.dtpFrom.Value, "MM/dd/yyyy") & "') " & _
                "AND (s3ORDERINFO.sACTDATE <= '" & Format(Me.dtpTo.Value, "MM/dd/yyyy") & "') ", myMainType)
        End If
        Me.btnRefreshList.Enabled = True
        Me.btnRefreshList.Text = "Refresh List"
        Me.tRefresh.Enabled = True
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Private Sub lviewFactOrders_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles lviewFactOrders.ColumnClick
        ' A new column starts in ascending order; clicking the same column again flips the order.
        ' sortColumn is shared with SortListView.
        If e.Column <> Me.sortColumn Then
            Me.sortColumn = e.Column
            Me.lviewFactOrders.Sorting = Windows.Forms.SortOrder.Ascending
        Else
            If Me.lviewFactOrders.Sorting = Windows.Forms.SortOrder.Ascending Then
                Me.lviewFactOrders.Sorting = Windows.Forms.SortOrder.Descending
            Else
                Me.lviewFactOrders.Sorting = Windows.Forms.SortOrder.Ascending
            End If
        End If
        Me.lviewFactOrders.Sort()
        Me.lviewFactOrders.ListViewItemSorter = New s3GBCode.ListViewItemComparer(e.Column, lviewFactOrders.Sorting)
    End Sub
    Private Sub SortListView(ByRef myListView As ListView, ByRef MyCol As Short)
        ' Unlike the column-click handler, a new column here starts in descending order.
        If MyCol <> Me.sortColumn Then  ' Set the sort column to the new column.
            Me.sortColumn = MyCol ' Set the sort order to descending by default.
            myListView.Sorting = Windows.Forms.SortOrder.Descending
        Else
            ' Determine what the last sort order was and change it.
            If myListView.Sorting = Windows.Forms.SortOrder.Descending Then
                myListView.Sorting = Windows.Forms.SortOrder.Ascending
            Else
                myListView.Sorting = Windows.Forms.SortOrder.Descending
            End If
        End If
        myListView.Sort()
        myListView.ListViewItemSorter = New s3GBCode.ListViewItemComparer(CInt(MyCol), myListView.Sorting)
    End Sub
    Private Sub ViewFactoryOrderDetail(ByVal myOrdNo As String)
        Me.pOrderNo.Visible = True
        Me.pItems.Visible = True
        ' The tab title uses the "SO" prefix, but the clipboard gets the bare order number.
        Me.tcFactOrders.TabPages(0).Text = "Order No. SO" & myOrdNo
        System.Windows.Forms.Clipboard.SetText(myOrdNo)
        ' Runs before GetOrdDetail, so the chosen order's detail is loaded after DisposeTabs has
        ' been called.
        Call DisposeTabs()
        Call GetOrdDetail(myOrdNo)
    End Sub
End Class
