' Loads the sales order list and its optional summary grid from the database. RefreshView turns
' each filter control into a SQL fragment and passes them all to PopSalesOrders. PopSalesOrders
' builds one quantity column for each stock type flagged bINCINCAPACITY, fills the orders grid
' and, when the summary box is ticked, fills the summary grid with filtered quantity and price
' totals. The price totals come from GetSOSummaryPrice. When an order-number search returns one
' row, that order is loaded into the form by setting iOrdNo and bWebOrder before GetOrder is
' called.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports ADODB
Imports System.Math
Imports System.Resources
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Refresh Data "
    ''' <summary>
    ''' Each combo set to "ALL" adds no condition. Every other setting gives a fragment that begins
    ''' with " AND ", because PopSalesOrders appends the fragments straight after the date condition
    ''' with no separator. mySOFind and myCustRefFind are passed through unchanged, so a caller must
    ''' give them that leading " AND " too.
    ''' </summary>
    Private Sub RefreshView(Optional ByVal mySOFind As String = "", Optional ByVal myCustRefFind As String = "", Optional ByVal bUseCustName As Boolean = False)

        ' The wait cursor and the disabled button stay in place while PopSalesOrders runs, and are
        ' restored after it returns.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Me.btnRefreshSOrds.Text = "Refreshing List..."
        Me.btnRefreshSOrds.Enabled = False

        Dim myOrdStatusFilter As String = ""
        Dim myOrdProg As String = ""
        Dim myOutletFilter As String = ""
        Dim myMainOrdType As String = ""
        Dim myCustType As String = ""
        Dim myColour As String = ""
        Dim myToFollow As String = ""
        Dim myCustNameFilter As String = ""

        If Me.cboxSOrdStatus.Text = "ALL" Then
            myOrdStatusFilter = ""
        Else
            ' Each apostrophe is doubled so the text stays inside its SQL string literal, for
            ' example A'B becomes A''B. The same is done for every combo below.
            myOrdStatusFilter = " AND s3ORDERSTATUS.sDESCRIPTION='" & Replace(Me.cboxSOrdStatus.Text, "'", "''") & "'"
        End If

        If Me.cboxSOrdProg.Text = "ALL" Then
            myOrdProg = ""
        Else
            myOrdProg = " AND s3ORDERPROGRESS.oDESCRIPTION='" & Replace(Me.cboxSOrdProg.Text, "'", "''") & "'"
        End If

        If cboxSOutlets.Text = "ALL" Then
            myOutletFilter = ""
        Else
            myOutletFilter = " AND s3SALESOUTLETS.NAME='" & Replace(Me.cboxSOutlets.Text, "'", "''") & "'"
        End If

        If cboxSMainOrdType.Text = "ALL" Then
            myMainOrdType = ""
        Else
            myMainOrdType = " AND s3ORDERTYPELEVEL1.lDESC='" & Replace(Me.cboxSMainOrdType.Text, "'", "''") & "'"
        End If

        If Me.cboxSOCustType.Text = "ALL" Then
            myCustType = ""
        Else
            myCustType = " AND s3CUSTOMERTYPES.DESCRIPTION='" & Replace(Me.cboxSOCustType.Text, "'", "''") & "'"
        End If

        If Me.cboxSOColour.Text = "ALL" Then
            myColour = ""
        Else
            myColour = " AND s3COLOURS.cNAME='" & Replace(Me.cboxSOColour.Text, "'", "''") & "'"
        End If

        If Me.chkboxToFollow.Checked = True Then
            ' Each of these conditions compares a column from an outer-joined lookup table. An
            ' order with no matching type or reason row has NULLs there, so ticking the box drops
            ' it from the list.
            myToFollow = " AND (s3ORDERTYPELEVEL3.lDESC='SERVICE' AND s3ORDERTYPELEVEL4.lDESC='FOC' AND s3ORDERFOCREASONS.lDESC='To Follow')"
        Else
            myToFollow = ""
        End If

        If bUseCustName = True Then
            ' The name comes from the grid row that has the focus, so the list narrows to that
            ' row's customer. Appending an empty string turns a missing cell value into an empty
            ' string before Replace runs.
            myCustNameFilter = " AND (CUSTOMER.NAME = '" + Replace(Me.dgViewOrders.GetRowCellValue(Me.dgViewOrders.FocusedRowHandle, "Customer") & "", "'", "''") + "') "
        End If

        ' Index 0 filters on the order date, and any other index filters on the actual delivery
        ' date. The upper bound is the To date plus one day, compared with <, so every time on the
        ' To day is included. A To date on the 5th gives a bound of midnight on the 6th. The
        ' literals are month-first.
        If Me.rgDates.SelectedIndex = 0 Then
            PopSalesOrders("s3ORDERS.ORDDATE>='" & Format(Me.dtpSOFrom.DateTime, "MM/dd/yyyy") & "' AND s3ORDERS.ORDDATE<'" & Format(Me.dtpSOTo.DateTime.AddDays(1), "MM/dd/yyyy") & "'", myOrdStatusFilter, mySOFind, " ORDER BY s3ORDERS.ORDDATE DESC,s3ORDERS.SYSID DESC", myOutletFilter, myMainOrdType, myCustType, myColour, myCustRefFind, myOrdProg, myToFollow, myCustNameFilter)
        Else
            PopSalesOrders("s3ORDERINFO.sACTDATE>='" & Format(Me.dtpSOFrom.DateTime, "MM/dd/yyyy") & "' AND s3ORDERINFO.sACTDATE<'" & Format(Me.dtpSOTo.DateTime.AddDays(1), "MM/dd/yyyy") & "'", myOrdStatusFilter, mySOFind, " ORDER BY s3ORDERINFO.sACTDATE DESC,s3ORDERS.SYSID DESC", myOutletFilter, myMainOrdType, myCustType, myColour, myCustRefFind, myOrdProg, myToFollow, myCustNameFilter)
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Me.btnRefreshSOrds.Text = "Refresh List"
        Me.btnRefreshSOrds.Enabled = True

    End Sub
#End Region

    ''' <summary>
    ''' All filter fragments are joined in parameter order right after WHERE. myDateFilter has no
    ''' leading AND, so it must be non-empty. myTextFilter is used only by the order list and is
    ''' left out of the summary totals.
    ''' </summary>
    Private Sub PopSalesOrders(ByVal myDateFilter As String, ByVal myOrdStatusFilter As String, ByVal myOrdNoFilter As String, ByVal myOrderBy As String, ByVal myOutletFilter As String, ByVal myMainOrdType As String, ByVal myCustType As String, ByVal myColour As String, ByVal myCustRef As String, ByVal myOrdProg As String, ByVal myToFollow As String, Optional ByVal myCustNameFilter As String = "", Optional ByVal myTextFilter As String = "")
        Dim myOleDbAdapter As OleDb.OleDbDataAdapter
        Dim myOleDbTable As DataTable
        Dim strSQL As String = ""
        Dim myRS As New ADODB.Recordset
        Dim myGridFlds As String = ""
        Dim myTempFlds As String = ""

        ' Each stock type flagged for capacity adds one correlated subquery column. It sums the
        ' quantity of this order's detail lines of that type, and ISNULL turns an order with no
        ' such lines into 0. The number of grid columns therefore follows the rows of
        ' s3STOCKTYPES.
        strSQL = "SELECT * FROM s3STOCKTYPES WHERE bINCINCAPACITY='True'"
        myRS.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If myRS.RecordCount > 0 Then
            myRS.MoveFirst()
            Do While myRS.EOF = False
                myTempFlds = "ISNULL((SELECT SUM(s3ORDERDETAIL.sQTY) AS Cap "
                myTempFlds = myTempFlds & "FROM s3ORDERDETAIL INNER JOIN "
                myTempFlds = myTempFlds & "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN "
                myTempFlds = myTempFlds & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
                myTempFlds = myTempFlds & "WHERE (s3STOCKTYPES.sTYPECODE = '" & myRS.Fields("sTYPECODE").Value.ToString & "') AND (s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID) "
                ' The column is named after sTYPEDESC. The trailing comma is needed because the
                ' fixed Range column follows the fragment in the SELECT list.
                myTempFlds = myTempFlds + "GROUP BY s3ORDERDETAIL.sORDERID), 0) AS [" + myRS.Fields("sTYPEDESC").Value + "],"
                myGridFlds = myGridFlds & myTempFlds

                myRS.MoveNext()
            Loop
        End If
        myRS.Close()


        ' The join to s3ORDERDETAIL_1 can produce one row for each detail line. The GROUP BY on
        ' every plain selected column brings the result back to one row per order. Level 1 types
        ' and customer types are joined only so their filters in the WHERE clause have columns to
        ' test.
        strSQL = "SELECT s3ORDERS.SYSID AS [Order No], " & _
 "s3SALESOUTLETS.NAME AS Outlet, " & _
 "CUSTOMER.NAME AS Customer, " & _
 "DELIVERY.NAME + ' (' + s3CUSTOMERADDRESSES.ADDRESS1 + ',' + s3CUSTOMERADDRESSES.ADDRESS2 + ')' AS Delivery, " & _
 "s3ORDERS.ORDDATE AS [Order Date], s3ORDERINFO.sACTDATE AS [Del Date], " & _
 "s3ORDERS.BORDEXPIRY AS [Exp Date], " & _
 "s3ORDERSTATUS.sDESCRIPTION AS [Order Status], " & _
 "s3ORDERPROGRESS.oDESCRIPTION AS Progress, " & _
 myGridFlds & _
 "s3RANGES.rRANGENAME AS Range ," & _
 "s3COLOURS.cNAME AS Colour," & _
 "ISNULL(s3ORDERINFO.sCUSTREF, '') AS [Cust Ref], " & _
 "ISNULL(s3ORDERS.LEGACYNO, 0) AS [Legacy No], " & _
 "CASE WHEN s3ORDERS.WEBORDER = 'True' THEN '*' ELSE '' END AS [Web Order], " & _
 "s3ORDERTYPELEVEL3.lDESC AS [Level3], " & _
 "s3ORDERTYPELEVEL4.lDESC AS [Level4], " & _
 "s3ORDERFOCREASONS.lDESC AS [Free Reason]," & _
 "s3ORDERSTATUS.sCOL AS STATCOL " & _
 "FROM  s3ORDERDETAIL AS s3ORDERDETAIL_1 LEFT OUTER JOIN " & _
 "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 LEFT OUTER JOIN " & _
 "s3STOCKTYPES AS s3STOCKTYPES_1 ON s3STOCKDESCRIPTION_1.sSTOCKTYPE = s3STOCKTYPES_1.SYSID ON " & _
 "s3ORDERDETAIL_1.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID RIGHT OUTER JOIN " & _
 "s3ORDERTYPELEVEL3 RIGHT OUTER JOIN " & _
 "s3ORDERTYPELEVEL4 RIGHT OUTER JOIN " & _
 "s3ORDERFOCREASONS RIGHT OUTER JOIN " & _
 "s3ORDERTYPE ON " & _
 "s3ORDERFOCREASONS.SYSID = s3ORDERTYPE.sReason1 ON " & _
 "s3ORDERTYPELEVEL4.SYSID = s3ORDERTYPE.sLEVEL4 ON " & _
 "s3ORDERTYPELEVEL3.SYSID = s3ORDERTYPE.sLEVEL3 RIGHT OUTER JOIN " & _
 "s3ORDERPROGRESS RIGHT OUTER JOIN " & _
 "s3ORDERS ON " & _
 "s3ORDERPROGRESS.SYSID = s3ORDERS.ORDPROGRESS LEFT OUTER JOIN " & _
 "s3CUSTOMERADDRESSES ON s3ORDERS.DELADDID = s3CUSTOMERADDRESSES.SYSID LEFT OUTER JOIN " & _
 "s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID ON " & _
 "s3ORDERDETAIL_1.sORDERID = s3ORDERS.SYSID LEFT OUTER JOIN " & _
 "s3CUSTOMERTYPES RIGHT OUTER JOIN " & _
 "s3CUSTOMER AS CUSTOMER ON s3CUSTOMERTYPES.SYSID = CUSTOMER.TYPE ON " & _
 "s3ORDERS.CUSTID = CUSTOMER.SYSID LEFT OUTER JOIN " & _
 "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN " & _
 "s3COLOURS RIGHT OUTER JOIN " & _
 "s3ORDERINFO LEFT OUTER JOIN " & _
 "s3RANGES ON s3ORDERINFO.sDEFRANGE = s3RANGES.SYSID ON s3COLOURS.SYSID = s3ORDERINFO.sDEFCARC ON " & _
 "s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN " & _
 "s3ORDERTYPELEVEL1 ON s3ORDERTYPE.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID LEFT OUTER JOIN " & _
 "s3CUSTOMER AS DELIVERY ON s3CUSTOMERADDRESSES.CUSTOMERID = DELIVERY.SYSID " & _
 "WHERE " & myDateFilter & myOrdStatusFilter & myOrdNoFilter & myOutletFilter & myMainOrdType & myCustType & myColour & myCustRef & myOrdProg & myToFollow & myCustNameFilter & myTextFilter & " group by s3orders.sysid,s3SALESOUTLETS.NAME,CUSTOMER.NAME,DELIVERY.NAME, s3CUSTOMERADDRESSES.ADDRESS1," & _
 "s3CUSTOMERADDRESSES.ADDRESS2," & _
 "s3ORDERS.ORDDATE,s3ORDERINFO.sACTDATE,s3ORDERS.BORDEXPIRY,s3ORDERSTATUS.sDESCRIPTION,s3RANGES.rRANGENAME,s3COLOURS.cNAME, s3ORDERINFO.sCUSTREF," & _
 "s3ORDERS.LEGACYNO," & _
 "s3ORDERS.WEBORDER,s3ORDERPROGRESS.oDESCRIPTION, s3ORDERTYPELEVEL3.lDESC, s3ORDERTYPELEVEL4.lDESC, s3ORDERFOCREASONS.lDESC,s3ORDERSTATUS.sCOL " & myOrderBy


        ' A new DataTable is built and bound on every call, so the grid always shows the latest
        ' query result.
        myOleDbAdapter = New OleDb.OleDbDataAdapter(strSQL, myDad.myOleConnection)
        myOleDbTable = New DataTable("Customer Orders")
        myOleDbAdapter.Fill(myOleDbTable)

        Me.dgOrders.DataSource = myOleDbTable
        ' STATCOL carries the status's sCOL value in the data but is kept out of view.
        Me.dgViewOrders.Columns("STATCOL").Visible = False

        Me.dgViewOrders.Columns("Order Date").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        ' The displayed order date is day-first, although the filter literals above are
        ' month-first.
        Me.dgViewOrders.Columns("Order Date").DisplayFormat.FormatString = "dd/MM/yyyy HH:mm"
        Me.dgViewOrders.Columns("Order Date").Width = 100

        ' This branch is needed because formatting 0 with "##,##" gives an empty string. A count
        ' of 1234 shows as "Orders (1,234)".
        If Me.dgViewOrders.RowCount > 0 Then
            Me.lblSOOrderCount.Text = "Orders (" & Format(Me.dgViewOrders.RowCount, "##,##").ToString & ")"
        Else
            Me.lblSOOrderCount.Text = "Orders (0)"
        End If

        If Me.chkSummary.Checked = True Then
            ' The same filters as the list, minus myTextFilter, so the totals cover every order
            ' that matches them.
            Dim myGrSummaryWhere As String = myDateFilter & myOrdStatusFilter & myOrdNoFilter & myOutletFilter & myMainOrdType & myCustType & myColour & myCustRef & myOrdProg & myToFollow & myCustNameFilter

            strSQL = "SELECT * FROM s3STOCKTYPES WHERE bINCINCAPACITY='True'"
            myRS.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            myGridFlds = ""
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                ' The statement is a single SELECT made of scalar subqueries, one per capacity
                ' stock type, and it returns one row. Each subquery sums quantities over all
                ' matching orders, not over one order.
                myTempFlds = "SELECT "
                Do While myRS.EOF = False
                    myTempFlds = myTempFlds & "ISNULL((SELECT SUM(s3ORDERDETAIL.sQTY) AS Cap "
                    myTempFlds = myTempFlds & "FROM  s3STOCKDESCRIPTION LEFT OUTER JOIN "
                    myTempFlds = myTempFlds & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN "
                    myTempFlds = myTempFlds & "s3ORDERDETAIL INNER JOIN "
                    myTempFlds = myTempFlds & "s3ORDERINFO ON s3ORDERDETAIL.sORDERID = s3ORDERINFO.sORDERID ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM LEFT OUTER JOIN "
                    myTempFlds = myTempFlds & "s3COLOURS ON s3ORDERINFO.sDEFCARC = s3COLOURS.SYSID RIGHT OUTER JOIN "
                    myTempFlds = myTempFlds & "s3ORDERS LEFT OUTER JOIN "
                    myTempFlds = myTempFlds & "s3ORDERTYPELEVEL3 RIGHT OUTER JOIN "
                    myTempFlds = myTempFlds & "s3ORDERTYPE LEFT OUTER JOIN "
                    myTempFlds = myTempFlds & "s3ORDERFOCREASONS ON s3ORDERTYPE.sReason1 = s3ORDERFOCREASONS.SYSID LEFT OUTER JOIN "
                    myTempFlds = myTempFlds & "s3ORDERTYPELEVEL4 ON s3ORDERTYPE.sLEVEL4 = s3ORDERTYPELEVEL4.SYSID ON s3ORDERTYPELEVEL3.SYSID = s3ORDERTYPE.sLEVEL3 ON "
                    myTempFlds = myTempFlds & "s3ORDERS.SYSID = s3ORDERTYPE.sORDID LEFT OUTER JOIN "
                    myTempFlds = myTempFlds & "s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID LEFT OUTER JOIN "
                    myTempFlds = myTempFlds & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN "
                    myTempFlds = myTempFlds & "s3ORDERTYPE AS s3ORDERTYPE_1 LEFT OUTER JOIN "
                    myTempFlds = myTempFlds & "s3ORDERTYPELEVEL1 ON s3ORDERTYPE_1.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID ON s3ORDERS.SYSID = s3ORDERTYPE_1.sORDID LEFT OUTER JOIN "
                    myTempFlds = myTempFlds & "s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID LEFT OUTER JOIN "
                    myTempFlds = myTempFlds & "s3CUSTOMER AS CUSTOMER LEFT OUTER JOIN "
                    myTempFlds = myTempFlds & "s3CUSTOMERTYPES ON CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID ON "
                    myTempFlds = myTempFlds & "s3ORDERS.CUSTID = CUSTOMER.SYSID ON s3ORDERINFO.sORDERID = s3ORDERS.SYSID "
                    ' The whole filter text is placed inside every subquery, so each column is
                    ' filtered independently.
                    myTempFlds = myTempFlds & "WHERE (s3STOCKTYPES.sTYPECODE = '" & myRS.Fields("sTYPECODE").Value.ToString & "') AND " & myGrSummaryWhere
                    myTempFlds = myTempFlds + " ),0) AS [" + myRS.Fields("sTYPEDESC").Value + "],"
                    myGridFlds = myGridFlds & myTempFlds
                    myTempFlds = ""
                    myRS.MoveNext()
                Loop
                ' Drops the trailing comma left by the last subquery.
                myGridFlds = Mid(myGridFlds, 1, Len(myGridFlds) - 1)
            End If
            myRS.Close()

            Dim myInvTots As Double = 0.0
            Dim nTot As Double = 0.0

            Dim myOleDS As OleDbDataAdapter
            Dim myOleDT As DataTable
            Dim myCol As DataColumn
            Dim myCol2 As DataColumn

            myOleDT = New DataTable("InvTots")
            ' With no capacity types, the table gets no columns and no rows from a query, and only
            ' the price columns below are added to it.
            If myGridFlds <> "" Then
                myOleDS = New OleDbDataAdapter(myGridFlds, myDad.myOleConnection)
                myOleDS.Fill(myOleDT)
            End If

            strSQL = "SELECT * FROM agINVOICEVALUES"
            myRS.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()

                Do While myRS.EOF = False
                    ' One Double column is added for each invoice value row, titled with the
                    ' currency symbol and sNAME. The computed total is carried as the column's
                    ' DefaultValue rather than written into a row.
                    myCol2 = New DataColumn(s3GBCode.cnstCurrSymbol + " " + myRS.Fields("sNAME").Value)
                    myCol2.DataType = GetType(Double)
                    Try
                        ' The filter gains a condition on this row's sysInvoiceValues, so each
                        ' column sums only the NetValue of that invoice value.
                        nTot = GetSOSummaryPrice(myGrSummaryWhere & " AND agORDERPRICE.sysInvoiceValues=" & myRS.Fields("sysInvoiceValues").Value.ToString, "NetValue", myRS.Fields("sName").Value)
                        myInvTots = myInvTots + nTot
                        myCol2.DefaultValue = nTot
                    Catch ex As Exception
                        ' A failed value shows as empty, is not added to myInvTots, and leaves the
                        ' Total short by that amount.
                        myCol2.DefaultValue = DBNull.Value
                        cMsgBoxOK("Ok", "Unable to calculate the " & myRS.Fields("sName").Value & " summary value, so the total is incomplete.", "Error", False, False)
                    End Try

                    myOleDT.Columns.Add(myCol2)

                    myRS.MoveNext()
                Loop

                ' The Total column is the sum of the values that succeeded. Values of 100.00 and
                ' 250.50 give 350.50.
                myCol = New DataColumn(s3GBCode.cnstCurrSymbol & " Total")
                myCol.DataType = GetType(Double)
                myCol.DefaultValue = myInvTots
                myOleDT.Columns.Add(myCol)

            End If
            myRS.Close()

            ' When no capacity query filled the table it has no rows, so one new row is added to
            ' show the default totals.
            If myGridFlds = "" Then myOleDT.Rows.Add(myOleDT.NewRow())
            Me.GridSOSummary.DataSource = myOleDT


        Else

            ' With the summary box unticked, an empty table clears the summary grid.
            Dim myTotOleDT As DataTable
            myTotOleDT = New DataTable("Clear")
            Me.GridSOSummary.DataSource = myTotOleDT

        End If


        ' The single-order case applies only to an order-number search. It sets the form-wide
        ' iOrdNo and bWebOrder from the row before GetOrder runs, and more than one row leaves the
        ' current order as it is.
        If Not myOrdNoFilter = "" Then
            If Me.dgViewOrders.RowCount = 1 Then
                iOrdNo = Me.dgViewOrders.GetRowCellValue(0, "Order No")
                If Me.dgViewOrders.GetRowCellValue(0, "Web Order") = "*" Then
                    bWebOrder = True
                Else
                    bWebOrder = False
                End If
                GetOrder(iOrdNo)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Returns the total quantity of detail lines whose stock type code is 1, over the orders
    ''' matching myWhere, and 0 when there are none. Outlets are joined through the customer's
    ''' RETAILOUTLET here, not through the order's SALESOUTLET.
    ''' </summary>
    Private Function ShowSOSummaryUnits(ByVal myWhere As String) As Integer
        Dim myRS As New ADODB.Recordset
        Dim myTempFlds As String = ""
        Dim rAnsw As Integer = 0
        myTempFlds = "SELECT ISNULL(SUM(s3ORDERDETAIL_1.sQTY),0) AS TOTUNITS " & _
                    "FROM s3ORDERINFO LEFT OUTER JOIN " & _
                    "s3COLOURS ON s3ORDERINFO.sDEFCARC = s3COLOURS.SYSID RIGHT OUTER JOIN " & _
                    "s3ORDERSTATUS RIGHT OUTER JOIN " & _
                    "s3SALESOUTLETS RIGHT OUTER JOIN " & _
                    "s3CUSTOMERTYPES RIGHT OUTER JOIN " & _
                    "s3CUSTOMER AS CUSTOMER ON " & _
                    "s3CUSTOMERTYPES.SYSID = CUSTOMER.TYPE ON " & _
                    "s3SALESOUTLETS.SYSID = CUSTOMER.RETAILOUTLET RIGHT OUTER JOIN " & _
                    "s3ORDERTYPE RIGHT OUTER JOIN " & _
                    "s3ORDERS ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID LEFT OUTER JOIN " & _
                    "s3ORDERDETAIL AS s3ORDERDETAIL_1 LEFT OUTER JOIN " & _
                    "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 LEFT OUTER JOIN " & _
                    "s3STOCKTYPES AS s3STOCKTYPES_1 ON s3STOCKDESCRIPTION_1.sSTOCKTYPE = s3STOCKTYPES_1.SYSID ON " & _
                    "s3ORDERDETAIL_1.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID ON s3ORDERS.SYSID = s3ORDERDETAIL_1.sORDERID LEFT OUTER JOIN " & _
                    "s3CUSTOMER AS DELIVERY ON s3ORDERS.DELID = DELIVERY.SYSID ON CUSTOMER.SYSID = s3ORDERS.CUSTID ON " & _
                    "s3ORDERSTATUS.SYSID = s3ORDERS.ORDSTATUS ON s3ORDERINFO.sORDERID = s3ORDERS.SYSID LEFT OUTER JOIN " & _
                    "s3ORDERTYPELEVEL1 ON s3ORDERTYPE.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID " & _
                    "WHERE " & myWhere & " AND (s3STOCKTYPES_1.sTYPECODE = 1)"

        myRS.Open(myTempFlds, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If myRS.RecordCount > 0 Then
            ' The single aggregate row is read, and the database value is converted to Integer on
            ' return.
            rAnsw = myRS.Fields("TOTUNITS").Value
        End If
        myRS.Close()
        Return rAnsw

    End Function

    ''' <summary>
    ''' Runs nothing and returns SQL text only: an ISNULL scalar subquery aliased as sColName, ready
    ''' for a SELECT list. Outlets are joined through the customer's retail outlet here, while
    ''' GetSOSummaryPrice joins them through the order's sales outlet.
    ''' </summary>
    Private Function ShowSOSummaryPrice(ByVal myWhere As String, ByVal myPriceField As String, ByVal sColName As String) As String
        Dim rAnsw As String = ""
        rAnsw = "ISNULL ((SELECT CAST(SUM(" & myPriceField & ") AS decimal(20,2)) AS [" & sColName & "] FROM " & _
            "s3ORDERS LEFT OUTER JOIN " & _
            "s3ORDERTYPELEVEL3 RIGHT OUTER JOIN " & _
            "s3ORDERTYPE LEFT OUTER JOIN " & _
            "s3ORDERFOCREASONS ON " & _
            "s3ORDERTYPE.sReason1 = s3ORDERFOCREASONS.SYSID LEFT OUTER JOIN " & _
            "s3ORDERTYPELEVEL4 ON s3ORDERTYPE.sLEVEL4 = s3ORDERTYPELEVEL4.SYSID ON " & _
            "s3ORDERTYPELEVEL3.SYSID = s3ORDERTYPE.sLEVEL3 ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID LEFT OUTER JOIN " & _
            "s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID LEFT OUTER JOIN " & _
            "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN " & _
            "s3ORDERTYPE AS s3ORDERTYPE_1 LEFT OUTER JOIN " & _
            "s3ORDERTYPELEVEL1 ON s3ORDERTYPE_1.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID ON s3ORDERS.SYSID = s3ORDERTYPE_1.sORDID LEFT OUTER JOIN " & _
            "s3SALESOUTLETS RIGHT OUTER JOIN " & _
            "s3CUSTOMER AS CUSTOMER LEFT OUTER JOIN " & _
            "s3CUSTOMERTYPES ON CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID ON " & _
            "s3SALESOUTLETS.SYSID = CUSTOMER.RETAILOUTLET ON s3ORDERS.CUSTID = CUSTOMER.SYSID LEFT OUTER JOIN " & _
            "agORDERPRICE RIGHT OUTER JOIN " & _
            "s3COLOURS RIGHT OUTER JOIN " & _
            "s3ORDERINFO ON s3COLOURS.SYSID = s3ORDERINFO.sDEFCARC ON agORDERPRICE.OrderNo = s3ORDERINFO.sORDERID ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID " & _
            "WHERE " & myWhere & "),0) AS [" & sColName & "]"

        Return rAnsw

    End Function
    ''' <summary>
    ''' Runs the price total as a scalar query on the OLE DB connection. It sums myPriceField over
    ''' the agORDERPRICE rows of the matching orders, cast to decimal(20,2), and ISNULL gives 0 when
    ''' there are no rows. sColName only names the result column.
    ''' </summary>
    Private Function GetSOSummaryPrice(ByVal myWhere As String, ByVal myPriceField As String, ByVal sColName As String) As Double
        Dim myTempFlds As String
        Dim rAnsw As Double = 0.0
        Dim oleComm As OleDbCommand
        myTempFlds = ""
        oleComm = New OleDbCommand
        myTempFlds = "SELECT ISNULL ((SELECT CAST(SUM(" & myPriceField & ") AS decimal(20,2)) AS [" & sColName & "] FROM " & _
        "s3ORDERS LEFT OUTER JOIN " & _
        "s3ORDERTYPELEVEL3 RIGHT OUTER JOIN " & _
        "s3ORDERTYPE LEFT OUTER JOIN " & _
        "s3ORDERFOCREASONS ON " & _
        "s3ORDERTYPE.sReason1 = s3ORDERFOCREASONS.SYSID LEFT OUTER JOIN " & _
        "s3ORDERTYPELEVEL4 ON s3ORDERTYPE.sLEVEL4 = s3ORDERTYPELEVEL4.SYSID ON " & _
        "s3ORDERTYPELEVEL3.SYSID = s3ORDERTYPE.sLEVEL3 ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID LEFT OUTER JOIN " & _
        "s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID LEFT OUTER JOIN " & _
        "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN " & _
        "s3ORDERTYPE AS s3ORDERTYPE_1 LEFT OUTER JOIN " & _
        "s3ORDERTYPELEVEL1 ON s3ORDERTYPE_1.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID ON s3ORDERS.SYSID = s3ORDERTYPE_1.sORDID LEFT OUTER JOIN " & _
        "s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID LEFT OUTER JOIN " & _
        "s3CUSTOMER AS CUSTOMER LEFT OUTER JOIN " & _
        "s3CUSTOMERTYPES ON CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID ON " & _
        "s3ORDERS.CUSTID = CUSTOMER.SYSID LEFT OUTER JOIN " & _
        "agORDERPRICE RIGHT OUTER JOIN " & _
        "s3COLOURS RIGHT OUTER JOIN " & _
        "s3ORDERINFO ON s3COLOURS.SYSID = s3ORDERINFO.sDEFCARC ON agORDERPRICE.OrderNo = s3ORDERINFO.sORDERID ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID " & _
        "WHERE " & myWhere & "),0) AS [" & sColName & "]"

        oleComm.Connection = myDad.myOleConnection
        oleComm.CommandText = myTempFlds
        ' ExecuteScalar returns the decimal result, which is converted to Double here.
        rAnsw = CType(oleComm.ExecuteScalar, Double)
        Return rAnsw

    End Function

    Private Sub txtFindCustRef_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFindCustRef.ButtonClick

        ' A box that is blank or holds only spaces starts no search.
        If Not Trim(Me.txtFindCustRef.Text) = "" Then
            FindSOByCustRef()
        End If


    End Sub

    Private Sub txtFindCustRef_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindCustRef.EditValueChanged

    End Sub


End Class
