' Lists sales orders in a grid from a filtered SQL query and can add a per-category price summary.
' It also holds keystroke filters for numeric text boxes and single-value lookups. The refresh
' button (or Enter in a date picker) calls RefreshView, which turns each filter control into an "
' AND ..." fragment and passes them to PopSalesOrders. PopSalesOrders builds and runs the grid
' query, sizes the columns, and fills the summary list when the summary box is ticked. If an
' order-number filter was supplied and exactly one order matches, it stores that order in iOrdNo
' and bWebOrder and opens it through GetOrder.
Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by PopSalesOrders from the "*" marker in the Web Order column (index 13) just before
    ''' GetOrder is called for a single matching order.
    ''' </summary>
    Dim bWebOrder As Boolean

#Region " Windows Form Designer generated code "

    Friend WithEvents btnFindSO As System.Windows.Forms.Button
    Friend WithEvents dtpSOTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSOFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbOrdDate As System.Windows.Forms.RadioButton
    Friend WithEvents cboxSOrdStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblSOOrderCount As System.Windows.Forms.Label
    ''' <summary>
    ''' Bound to the DataTable built in PopSalesOrders, so column indexes follow that query's SELECT
    ''' order: 0 Order No, 2 Customer, 8 Units, 13 Web Order, 16 Free Reason.
    ''' </summary>
    Friend WithEvents dgOrders As System.Windows.Forms.DataGridView


#End Region


#Region " Widths, Lengths, Drop - Common Field Validation "

    ''' <summary>
    ''' Accepts digits and at most one decimal point; any other key is swallowed by setting
    ''' e.Handled. Backspace (character code 8) always passes so the user can still delete.
    ''' </summary>
    Private Sub txtWtopLen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWtopLen.KeyPress

        'allow decimal, but only one decimal point
        If Not Char.IsNumber(e.KeyChar) Then
            ' Checks the text already in the box, so a second "." is rejected once one is present.
            Dim bIsDot As Boolean = InStr(sender.text, ".", CompareMethod.Text) > 0

            If bIsDot Then
                Dim iAsc As Integer = Asc(e.KeyChar)
                If iAsc.ToString <> 8 Then
                    e.Handled = True
                End If
            Else
                ' No dot yet, so a "." is allowed through here; any other non-digit except
                ' backspace is swallowed.
                If Not e.KeyChar = "." Then
                    Dim iAsc As Integer = Asc(e.KeyChar)
                    If iAsc.ToString <> 8 Then
                        e.Handled = True
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Tab releases the key in this box, then focus jumps straight to the add-item button.
    ''' </summary>
    Private Sub txtWtopLen_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWtopLen.KeyUp

        If e.KeyCode = Keys.Tab Then
            btnAddItem.Focus()
        End If

    End Sub
    Private Sub txtWtopLen_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWtopLen.TextChanged

    End Sub

    ''' <summary>
    ''' Returns the first value of myField from myTable that matches myWhere, or 0 when nothing
    ''' matches. myWhere is inserted as raw SQL after WHERE, so the caller must pass a complete,
    ''' correctly quoted condition.
    ''' </summary>
    Private Function GetID(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String) As Long

        Dim returnValue As Long = 0
        Dim RsTemp As ADODB.Recordset
        Dim SQLQ As String = ""
        RsTemp = New ADODB.Recordset
        SQLQ = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere

        RsTemp.Open(SQLQ, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        ' With a keyset cursor RecordCount is known, so an empty result skips the read and leaves
        ' 0. A null field is turned into 0 by FixNullInt.
        If RsTemp.RecordCount > 0 Then
            returnValue = FixNullInt(RsTemp.Fields(myField).Value)
        End If
        RsTemp.Close()
        Return returnValue

    End Function


    ''' <summary>
    ''' Works like GetID, but the value is always read from the sSTOCKID column whatever myFields
    ''' lists. myFields must therefore include sSTOCKID, or the field lookup fails.
    ''' </summary>
    Private Function GetStockID(ByVal myFields As String, ByVal myTable As String, ByVal myWhere As String) As Long

        Dim returnValue As Long = 0
        Dim RsTemp As ADODB.Recordset
        Dim SQLQ As String = ""
        RsTemp = New ADODB.Recordset
        SQLQ = "SELECT TOP 1 " & myFields & " FROM " & myTable & " WHERE " & myWhere

        RsTemp.Open(SQLQ, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        If RsTemp.RecordCount > 0 Then
            returnValue = FixNullInt(RsTemp.Fields("sSTOCKID").Value)
        End If
        RsTemp.Close()
        Return returnValue

    End Function


#End Region



#Region " Deliveries "

    ''' <summary>
    ''' Runs a full refresh with no order-number or customer-reference text, so only the filter
    ''' controls apply.
    ''' </summary>
    Private Sub btnRefreshSOrds_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshSOrds.Click

        RefreshView()
    End Sub


    ''' <summary>
    ''' mySOFind and myCustRefFind must be empty or complete " AND ..." fragments, because they are
    ''' joined onto the WHERE clause as given. With bUseCustName the list is narrowed to the
    ''' customer of the grid's first selected row, so a row must be selected.
    ''' </summary>
    Private Sub RefreshView(Optional ByVal mySOFind As String = "", Optional ByVal myCustRefFind As String = "", Optional ByVal bUseCustName As Boolean = False)

        Cursor.Current = Cursors.WaitCursor
        btnRefreshSOrds.Text = "Refreshing List..."
        ' The button is disabled while the query runs so a second click cannot start another
        ' refresh. It is re-enabled at the end even when PopSalesOrders leaves early on an error.
        btnRefreshSOrds.Enabled = False

        'build where clause for sql
        Dim myOrdStatusFilter As String = ""
        Dim myOrdProgFilter As String = ""
        Dim myOutletFilter As String = ""
        Dim myLev1Filter As String = ""
        Dim myCustTypeFilter As String = ""
        Dim myColourFilter As String = ""
        Dim myToFollowFilter As String = ""
        Dim myCustNameFilter As String = ""

        ' "ALL" in any filter combo adds no condition. Any other text becomes an equality test,
        ' with single quotes doubled so names such as O'Brien stay inside the SQL literal.
        If cboxSOrdStatus.Text = "ALL" Then
            myOrdStatusFilter = ""
        Else
            myOrdStatusFilter = " AND s3ORDERSTATUS.sDESCRIPTION='" & cboxSOrdStatus.Text.Replace("'", "''") & "'"
        End If

        If cboxSOrdProg.Text = "ALL" Then
            myOrdProgFilter = ""
        Else
            myOrdProgFilter = " AND s3ORDERPROGRESS.oDESCRIPTION='" & cboxSOrdProg.Text.Replace("'", "''") & "'"
        End If
        If cboxSOutlets.Text = "ALL" Then
            myOutletFilter = ""
        Else
            myOutletFilter = " AND s3SALESOUTLETS.NAME='" & cboxSOutlets.Text.Replace("'", "''") & "'"
        End If

        If cboxSMainOrdType.Text = "ALL" Then
            myLev1Filter = ""
        Else
            myLev1Filter = " AND s3ORDERTYPELEVEL1.lDESC='" & cboxSMainOrdType.Text.Replace("'", "''") & "'"
        End If
        If cboxSOCustType.Text = "ALL" Then
            myCustTypeFilter = ""
        Else
            myCustTypeFilter = " AND s3CUSTOMERTYPES.DESCRIPTION='" & cboxSOCustType.Text.Replace("'", "''") & "'"
        End If

        If cboxSOColour.Text = "ALL" Then
            myColourFilter = ""
        Else
            myColourFilter = " AND s3COLOURS.cNAME='" & cboxSOColour.Text.Replace("'", "''") & "'"
        End If
        If chkboxToFollow.Checked = True Then
            ' The To Follow box adds all three conditions together: level 3 SERVICE, level 4 FOC
            ' and free-of-charge reason "To Follow".
            myToFollowFilter = " AND (s3ORDERTYPELEVEL3.lDESC='SERVICE' AND s3ORDERTYPELEVEL4.lDESC='FOC' AND s3ORDERFOCREASONS.lDESC='To Follow')"
        Else
            myToFollowFilter = ""
        End If
        If bUseCustName = True Then
            ' Cell 2 is the Customer column of the current grid, so the refresh keeps only orders
            ' for the customer already selected.
            myCustNameFilter = " AND (CUSTOMER.NAME = '" & CheckString(dgOrders.SelectedRows(0).Cells(2).Value.ToString) & "') "
        End If

        ' The date range is applied to the order date or to s3ORDERINFO.sACTDATE, depending on the
        ' radio button. The upper bound is the day after To with "<", so a To date of day N
        ' includes every time on day N. Dates are sent as MM/dd/yyyy strings.
        If rbOrdDate.Checked = True Then
            PopSalesOrders("s3ORDERS.ORDDATE>='" & Format(dtpSOFrom.Value, "MM/dd/yyyy") & "' AND s3ORDERS.ORDDATE<'" & Format(dtpSOTo.Value.AddDays(1), "MM/dd/yyyy") & "'", myOrdStatusFilter, mySOFind, " ORDER BY s3ORDERS.ORDDATE DESC,s3ORDERS.SYSID DESC", myOutletFilter, myLev1Filter, myCustTypeFilter, myColourFilter, myCustRefFind, myOrdProgFilter, myToFollowFilter, myCustNameFilter, "")
        Else
            PopSalesOrders("s3ORDERINFO.sACTDATE>='" & Format(dtpSOFrom.Value, "MM/dd/yyyy") & "' AND s3ORDERINFO.sACTDATE<'" & Format(dtpSOTo.Value.AddDays(1), "MM/dd/yyyy") & "'", myOrdStatusFilter, mySOFind, " ORDER BY s3ORDERINFO.sACTDATE DESC,s3ORDERS.SYSID DESC", myOutletFilter, myLev1Filter, myCustTypeFilter, myColourFilter, myCustRefFind, myOrdProgFilter, myToFollowFilter, myCustNameFilter, "")
        End If

        Cursor.Current = Cursors.Default
        btnRefreshSOrds.Text = "Refresh List"
        btnRefreshSOrds.Enabled = True

    End Sub
    ''' <summary>
    ''' myDateFilter starts the WHERE clause and every later filter must begin with " AND", since
    ''' they are joined with no separator. myOrderBy is added after the GROUP BY. myNum is placed
    ''' right after SELECT, before the first column.
    ''' </summary>
    Private Sub PopSalesOrders(ByVal myDateFilter As String, ByVal myOrdStatusFilter As String, ByVal myOrdNoFilter As String, ByVal myOrderBy As String, ByVal myOutletFilter As String, ByVal myMainOrdType As String, ByVal myCustType As String, ByVal myColour As String, ByVal myCustRef As String, ByVal myOrdProg As String, ByVal myToFollow As String, Optional ByVal myCustNameFilter As String = "", Optional ByVal myTextFilter As String = "", Optional ByRef myNum As String = "")

        Dim mySQL As String = ""
        Dim oAdapt As System.Data.OleDb.OleDbDataAdapter
        Dim ds As System.Data.DataTable
        Dim RsTemp As ADODB.Recordset
        RsTemp = New ADODB.Recordset


        ' The Units column is a correlated subquery. It sums sQTY over the order's detail lines
        ' whose stock type code is '1' and shows 0 when there are none. It runs in a subquery
        ' because the outer join to s3ORDERDETAIL_1 gives one row per detail line.
        mySQL = "SELECT " & myNum & " s3ORDERS.SYSID AS [Order No], s3SALESOUTLETS.NAME AS Outlet, " _
        & "CUSTOMER.NAME AS Customer, DELIVERY.NAME + ' (' + s3CUSTOMERADDRESSES.ADDRESS1 + ',' + s3CUSTOMERADDRESSES.ADDRESS2 + ')' AS Delivery, " _
        & "s3ORDERS.ORDDATE AS [Order Date], s3ORDERINFO.sACTDATE AS [Del Date], s3ORDERSTATUS.sDESCRIPTION AS [Order Status], s3ORDERPROGRESS.oDESCRIPTION AS Progress, ISNULL((SELECT " _
        & "SUM(s3ORDERDETAIL.sQTY) AS Units FROM s3orderdetail INNER JOIN s3stockdescription ON s3orderdetail.sitem=s3stockdescription.sstockid inner join s3stocktypes on s3stockdescription.sstocktype=s3stocktypes.sysid where (s3stocktypes.stypecode='1') and s3orderdetail.sorderid=" _
        & "s3orders.sysid group by s3orderdetail.sorderid),0) as Units, s3RANGES.rRANGENAME AS Range ,s3COLOURS.cNAME AS Colour," _
        & "ISNULL(s3ORDERINFO.sCUSTREF, '') AS [Cust Ref], ISNULL(s3ORDERS.LEGACYNO, 0) AS [Legacy No], " _
        & "CASE WHEN s3ORDERS.WEBORDER = 'True' THEN '*' ELSE '' " _
        & "END AS [Web Order], s3ORDERTYPELEVEL3.lDESC AS [Level3], s3ORDERTYPELEVEL4.lDESC AS [Level4], s3ORDERFOCREASONS.lDESC AS [Free Reason] " _
        & "FROM  s3ORDERDETAIL AS s3ORDERDETAIL_1 LEFT OUTER JOIN " _
        & "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 LEFT OUTER JOIN " _
        & "s3STOCKTYPES AS s3STOCKTYPES_1 ON s3STOCKDESCRIPTION_1.sSTOCKTYPE = s3STOCKTYPES_1.SYSID ON " _
        & "s3ORDERDETAIL_1.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID RIGHT OUTER JOIN " _
        & "s3ORDERTYPELEVEL3 RIGHT OUTER JOIN " _
        & "s3ORDERTYPELEVEL4 RIGHT OUTER JOIN " _
        & "s3ORDERFOCREASONS RIGHT OUTER JOIN " _
        & "s3ORDERTYPE ON s3ORDERFOCREASONS.SYSID = s3ORDERTYPE.sReason1 ON " _
        & "s3ORDERTYPELEVEL4.SYSID = s3ORDERTYPE.sLEVEL4 ON s3ORDERTYPELEVEL3.SYSID = s3ORDERTYPE.sLEVEL3 RIGHT OUTER JOIN " _
        & "s3ORDERPROGRESS RIGHT OUTER JOIN " _
        & "s3ORDERS ON s3ORDERPROGRESS.SYSID = s3ORDERS.ORDPROGRESS LEFT OUTER JOIN " _
        & "s3CUSTOMERADDRESSES ON s3ORDERS.DELADDID = s3CUSTOMERADDRESSES.SYSID LEFT OUTER JOIN " _
        & "s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID ON " _
        & "s3ORDERTYPE.sORDID = s3ORDERS.SYSID ON s3ORDERDETAIL_1.sORDERID = s3ORDERS.SYSID LEFT OUTER JOIN " _
        & "s3CUSTOMERTYPES RIGHT OUTER JOIN " _
        & "s3CUSTOMER AS CUSTOMER ON s3CUSTOMERTYPES.SYSID = CUSTOMER.TYPE ON s3ORDERS.CUSTID = CUSTOMER.SYSID LEFT OUTER JOIN " _
        & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN s3COLOURS RIGHT OUTER JOIN " _
        & "s3ORDERINFO LEFT OUTER JOIN " _
        & "s3RANGES ON s3ORDERINFO.sDEFRANGE = s3RANGES.SYSID ON " _
        & "s3COLOURS.SYSID = s3ORDERINFO.sDEFCARC ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN " _
        & "s3ORDERTYPELEVEL1 ON s3ORDERTYPE.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID LEFT OUTER JOIN " _
        & "s3CUSTOMER AS DELIVERY ON s3CUSTOMERADDRESSES.CUSTOMERID = DELIVERY.SYSID " _
        & "WHERE " & myDateFilter & myOrdStatusFilter & myOrdNoFilter & _
        myOutletFilter & myMainOrdType & myCustType & myColour & myCustRef & myOrdProg & myToFollow & myCustNameFilter & myTextFilter _
        & " group by s3orders.sysid,s3SALESOUTLETS.NAME,CUSTOMER.NAME,DELIVERY.NAME, s3CUSTOMERADDRESSES.ADDRESS1,s3CUSTOMERADDRESSES.ADDRESS2,s3ORDERS.ORDDATE,s3ORDERINFO.sACTDATE,s3ORDERSTATUS.sDESCRIPTION,s3RANGES.rRANGENAME,s3COLOURS.cNAME, s3ORDERINFO.sCUSTREF,s3ORDERS.LEGACYNO,s3ORDERS.WEBORDER,s3ORDERPROGRESS.oDESCRIPTION, s3ORDERTYPELEVEL3.lDESC, s3ORDERTYPELEVEL4.lDESC, s3ORDERFOCREASONS.lDESC " & myOrderBy

        oAdapt = New System.Data.OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
        ds = New System.Data.DataTable("Customer Orders")

        'fill the datatables...

        Try
            ' On failure the grid is not rebound, so it keeps showing the previous results.
            oAdapt.Fill(ds)
        Catch ex As Exception
            ' A timeout is matched by its exact message text and answered with advice to narrow
            ' the search. Any other error shows its own message. Both paths leave before the grid,
            ' count label or summary are touched.
            If ex.Message = "Timeout expired" Then
                cMsgBoxOK("OK", "A lot of Sales Orders have been found. Please try entering a more exact PO number.", "Many Matches Found", True, True)
                Exit Sub
            End If
            cMsgBoxOK("OK", ex.Message, "Error", True, True)
            Exit Sub
        End Try

        dgOrders.DataSource = ds
        ' "SO#" is a custom numeric format, so order 1234 shows as SO1234 while the cell value
        ' stays numeric.
        dgOrders.Columns(0).DefaultCellStyle.Format = "SO#"
        dgOrders.Columns(0).Width = 80
        dgOrders.Columns(5).Width = 70
        dgOrders.Columns(6).Width = 80
        dgOrders.Columns(7).Width = 80
        dgOrders.Columns(8).Width = 35
        dgOrders.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgOrders.Columns(9).Width = 80
        dgOrders.Columns(10).Width = 80
        dgOrders.Columns(11).Width = 80
        dgOrders.Columns(12).Width = 50
        dgOrders.Columns(13).Width = 40
        dgOrders.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgOrders.Columns(14).Width = 55
        dgOrders.Columns(15).Width = 55
        dgOrders.Columns(16).Width = 80

        ' With 1234 rows the label reads "Orders (1,234)". The zero case is written out because
        ' "##,##" shows nothing for 0.
        If dgOrders.RowCount > 0 Then
            lblSOOrderCount.Text = "Orders " & "(" & Format(dgOrders.RowCount, "##,##").ToString & ")"
        Else
            lblSOOrderCount.Text = "Orders (0)"
        End If


        Dim li As System.Windows.Forms.ListViewItem
        Dim iUnits As Integer
        Dim i As Integer
        Dim liTot As System.Windows.Forms.ListViewItem
        Dim dFurn As Double
        Dim dApp As Double
        Dim dTil As Double
        Dim dCur As Double
        Dim dFloor As Double
        Dim dEnv As Double
        Dim dTilFit As Double
        Dim dFloorFit As Double
        Dim dPartP As Double
        Dim dCARR As Double
        Dim dLOAD As Double
        Dim dCOVER As Double
        Dim dSOLIDSURF As Double
        Dim dAPPLEX As Double
        Dim sWhere As String
        Dim sTot As Double

        ' The unit total comes from the Units column already in the grid (cell 8). The money
        ' totals come from one extra aggregate query per price column.
        If chkSummary.Checked = True Then

            iUnits = 0
            For i = 0 To dgOrders.RowCount - 1
                iUnits += dgOrders.Rows(i).Cells(8).Value
            Next i

            ' Reuses every filter fragment from the grid query except myTextFilter and the ORDER
            ' BY. ShowSOSummaryPrice appends this text after WHERE in its own join, so each table
            ' named in a fragment must also be joined there.
            sWhere = myDateFilter & myOrdStatusFilter & myOrdNoFilter & _
            myOutletFilter & myMainOrdType & myCustType & myColour & myCustRef & _
            myOrdProg & myToFollow & myCustNameFilter

            'populate totals in a listview

            dFurn = 0
            dApp = 0
            dTilFit = 0
            dFloor = 0
            dFloorFit = 0
            dEnv = 0
            dTil = 0
            dPartP = 0
            dCur = 0
            dCARR = 0
            dLOAD = 0
            dCOVER = 0
            dSOLIDSURF = 0
            dAPPLEX = 0
            sTot = 0


            dFurn = ShowSOSummaryPrice(sWhere, "s3ORDERPRICE.sFURN")
            dApp = ShowSOSummaryPrice(sWhere, "s3ORDERPRICE.sAPPL")
            dTil = ShowSOSummaryPrice(sWhere, "s3ORDERPRICE.sTILE")
            dFloor = ShowSOSummaryPrice(sWhere, "s3ORDERPRICE.sFITT")
            dFloorFit = ShowSOSummaryPrice(sWhere, "s3ORDERPRICE.sFLOOR")
            dEnv = ShowSOSummaryPrice(sWhere, "s3ORDERPRICE.sENV")
            dTilFit = ShowSOSummaryPrice(sWhere, "s3ORDERPRICE.sTILEFIT")
            dPartP = ShowSOSummaryPrice(sWhere, "s3ORDERPRICE.sFLOORFIT")
            dCur = ShowSOSummaryPrice(sWhere, "s3ORDERPRICE.sPARTP")
            dCARR = ShowSOSummaryPrice(sWhere, "s3ORDERPRICE.sCARR")
            dLOAD = ShowSOSummaryPrice(sWhere, "s3ORDERPRICE.sLOAD")
            dCOVER = ShowSOSummaryPrice(sWhere, "s3ORDERPRICE.sCOVER")
            dSOLIDSURF = ShowSOSummaryPrice(sWhere, "s3ORDERPRICE.sSOLIDSURF")
            dAPPLEX = ShowSOSummaryPrice(sWhere, "s3ORDERPRICE.sAPPLEXVAT")

            ' The grand total is the plain sum of the fourteen category totals returned above.
            sTot = dFurn + dApp + dTil + dFloor + dFloorFit + dEnv + dTilFit + dPartP + dCur + dCARR + dLOAD + dCOVER + dSOLIDSURF + dAPPLEX

            ' The list gets three rows: units followed by the fourteen category amounts in order,
            ' then a blank spacer row, then a "Total £" row carrying the grand total.
            lviewSOSummary.Items.Clear()  'first empty the listview

            li = New System.Windows.Forms.ListViewItem(Format(iUnits, "##,##0"))
            li.SubItems.Add(Format(dFurn, "##,##0.00"))
            li.SubItems.Add(Format(dApp, "##,##0.00"))
            li.SubItems.Add(Format(dTil, "##,##0.00"))
            li.SubItems.Add(Format(dFloor, "##,##0.00"))
            li.SubItems.Add(Format(dFloorFit, "##,##0.00"))
            li.SubItems.Add(Format(dEnv, "##,##0.00"))
            li.SubItems.Add(Format(dTilFit, "##,##0.00"))
            li.SubItems.Add(Format(dPartP, "##,##0.00"))
            li.SubItems.Add(Format(dCur, "##,##0.00"))
            li.SubItems.Add(Format(dCARR, "##,##0.00"))
            li.SubItems.Add(Format(dLOAD, "##,##0.00"))
            li.SubItems.Add(Format(dCOVER, "##,##0.00"))
            li.SubItems.Add(Format(dSOLIDSURF, "##,##0.00"))
            li.SubItems.Add(Format(dAPPLEX, "##,##0.00"))

            lviewSOSummary.Items.AddRange(New ListViewItem() {li})
            'now add a blank row
            liTot = New ListViewItem("")
            lviewSOSummary.Items.AddRange(New ListViewItem() {liTot})
            'total
            li = New System.Windows.Forms.ListViewItem("Total £")
            li.SubItems.Add(Format(sTot, "##,##0.00"))
            lviewSOSummary.Items.AddRange(New ListViewItem() {li})
        Else
            ' With the summary box unticked, the old totals are cleared so they cannot be mistaken
            ' for the new results.
            lviewSOSummary.Items.Clear()  'first empty the listview
        End If

        ' Opens the order only when a search by order number finds exactly one row. Zero or
        ' several matches leave the list on screen and GetOrder is not called.
        If myOrdNoFilter <> "" Then
            'redefine iOrd to the first one, as the next function will use it
            If dgOrders.RowCount = 1 Then
                iOrdNo = dgOrders.Rows(0).Cells(0).Value
                ' The web flag is read from column 13 of the first selected row, which holds "*"
                ' for web orders.
                If dgOrders.SelectedRows(0).Cells(13).Value = "*" Then
                    bWebOrder = True
                Else
                    bWebOrder = False
                End If
                GetOrder(iOrdNo)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Returns the total quantity of detail lines whose stock type code is 1, for orders matching
    ''' myWhere, or 0 when none match. Outlet and customer type are joined through the customer
    ''' record here. Filter fragments may only name tables and aliases joined in this query.
    ''' </summary>
    Private Function ShowSOSummaryUnits(ByVal myWhere As String) As Integer

        Dim RsTemp As New ADODB.Recordset
        Dim SQLQ As String = ""
        Dim sTot As Integer = 0

        SQLQ = "SELECT ISNULL(SUM(s3ORDERDETAIL_1.sQTY),0) AS TOTUNITS " & _
        "FROM s3ORDERINFO LEFT OUTER JOIN " & _
                          "s3COLOURS ON s3ORDERINFO.sDEFCARC = s3COLOURS.SYSID RIGHT OUTER JOIN " & _
                          "s3ORDERSTATUS RIGHT OUTER JOIN " & _
                          "s3SALESOUTLETS RIGHT OUTER JOIN " & _
                          "s3CUSTOMERTYPES RIGHT OUTER JOIN " & _
                          "s3CUSTOMER AS CUSTOMER ON s3CUSTOMERTYPES.SYSID = CUSTOMER.TYPE ON " & _
                          "s3SALESOUTLETS.SYSID = CUSTOMER.RETAILOUTLET RIGHT OUTER JOIN " & _
                          "s3ORDERTYPE RIGHT OUTER JOIN " & _
                          "s3ORDERS ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID LEFT OUTER JOIN " & _
                          "s3ORDERDETAIL AS s3ORDERDETAIL_1 LEFT OUTER JOIN " & _
                          "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 LEFT OUTER JOIN " & _
                          "s3STOCKTYPES AS s3STOCKTYPES_1 ON " & _
                          "s3STOCKDESCRIPTION_1.sSTOCKTYPE = s3STOCKTYPES_1.SYSID ON " & _
                          "s3ORDERDETAIL_1.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID ON " & _
                          "s3ORDERS.SYSID = s3ORDERDETAIL_1.sORDERID LEFT OUTER JOIN " & _
                          "s3CUSTOMER AS DELIVERY ON s3ORDERS.DELID = DELIVERY.SYSID ON " & _
                          "CUSTOMER.SYSID = s3ORDERS.CUSTID ON " & _
                          "s3ORDERSTATUS.SYSID = s3ORDERS.ORDSTATUS ON " & _
                          "s3ORDERINFO.sORDERID = s3ORDERS.SYSID LEFT OUTER JOIN " & _
                          "s3ORDERTYPELEVEL1 ON s3ORDERTYPE.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID " & _
        "WHERE " & myWhere & " AND (s3STOCKTYPES_1.sTYPECODE = 1)"

        RsTemp.Open(SQLQ, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        ' SUM without GROUP BY returns exactly one row, and ISNULL turns an empty match into 0
        ' instead of null.
        If RsTemp.RecordCount > 0 Then
            sTot = RsTemp.Fields("TOTUNITS").Value
        End If
        RsTemp.Close()

        Return sTot


    End Function
    ''' <summary>
    ''' Returns ISNULL(SUM(myPriceField),0) over s3ORDERPRICE for orders matching myWhere.
    ''' myPriceField must be a column reference that the join can resolve, for example
    ''' s3ORDERPRICE.sFURN. Outlets are reached through the customer's RETAILOUTLET, and s3ORDERTYPE
    ''' is joined twice, the second copy (s3ORDERTYPE_1) only to reach s3ORDERTYPELEVEL1.
    ''' </summary>
    Private Function ShowSOSummaryPrice(ByVal myWhere As String, ByVal myPriceField As String) As Double

        Dim RsTemp As New ADODB.Recordset
        Dim SQLQ As String = ""
        Dim sTot As Double = 0

        SQLQ = "SELECT ISNULL(SUM(" & myPriceField & "),0) AS TOT " & _
        "FROM s3ORDERS LEFT OUTER JOIN " & _
                          "s3ORDERTYPELEVEL3 RIGHT OUTER JOIN " & _
                          "s3ORDERTYPE LEFT OUTER JOIN " & _
                          "s3ORDERFOCREASONS ON s3ORDERTYPE.sReason1 = s3ORDERFOCREASONS.SYSID LEFT OUTER JOIN " & _
                          "s3ORDERTYPELEVEL4 ON s3ORDERTYPE.sLEVEL4 = s3ORDERTYPELEVEL4.SYSID ON " & _
                          "s3ORDERTYPELEVEL3.SYSID = s3ORDERTYPE.sLEVEL3 ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID LEFT OUTER JOIN " & _
                          "s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID LEFT OUTER JOIN " & _
                          "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN " & _
                          "s3ORDERTYPE AS s3ORDERTYPE_1 LEFT OUTER JOIN " & _
                          "s3ORDERTYPELEVEL1 ON s3ORDERTYPE_1.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID ON " & _
                          "s3ORDERS.SYSID = s3ORDERTYPE_1.sORDID LEFT OUTER JOIN " & _
                          "s3SALESOUTLETS RIGHT OUTER JOIN " & _
                          "s3CUSTOMER AS CUSTOMER LEFT OUTER JOIN " & _
                          "s3CUSTOMERTYPES ON CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID ON " & _
                          "s3SALESOUTLETS.SYSID = CUSTOMER.RETAILOUTLET ON " & _
                          "s3ORDERS.CUSTID = CUSTOMER.SYSID LEFT OUTER JOIN " & _
                          "s3ORDERPRICE RIGHT OUTER JOIN " & _
                          "s3COLOURS RIGHT OUTER JOIN " & _
                          "s3ORDERINFO ON s3COLOURS.SYSID = s3ORDERINFO.sDEFCARC ON " & _
                          "s3ORDERPRICE.sORDERNO = s3ORDERINFO.sORDERID ON " & _
                          "s3ORDERS.SYSID = s3ORDERINFO.sORDERID " & _
        "WHERE " & myWhere

        RsTemp.Open(SQLQ, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        ' One aggregate row always comes back, so this read sets the total, which is 0 when no
        ' order matched.
        If RsTemp.RecordCount > 0 Then
            sTot = RsTemp.Fields("TOT").Value
        End If
        RsTemp.Close()

        Return sTot


    End Function

    ''' <summary>
    ''' The status list is reloaded from s3ORDERSTATUS in sORDER order each time it opens, so new
    ''' statuses appear without restarting the form.
    ''' </summary>
    Private Sub cboxSOrdStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSOrdStatus.DropDown

        PopComboBox(cboxSOrdStatus, "SELECT * FROM s3ORDERSTATUS ORDER BY sORDER ASC", "sDESCRIPTION", True)

    End Sub
    Private Sub cboxSOrdStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxSOrdStatus.KeyDown

        ' Swallowing key events blocks typing, so the status can only be picked from the list and
        ' always matches a stored description.
        e.Handled = True

    End Sub
    Private Sub cboxSOrdStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxSOrdStatus.KeyPress

        e.Handled = True

    End Sub
    Private Sub cboxSOrdStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSOrdStatus.SelectedIndexChanged


    End Sub
    Private Sub dtpSOFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpSOFrom.KeyDown

        ' Enter (key value 13) in either date picker runs the same refresh as the button.
        If e.KeyValue = 13 Then
            btnRefreshSOrds.PerformClick()
        End If

    End Sub
    Private Sub dtpSOFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSOFrom.ValueChanged

        ' Keeps From no later than To by moving To forward. Setting To raises its own
        ' ValueChanged, whose check then fails, so the two handlers do not loop.
        If dtpSOFrom.Value > dtpSOTo.Value Then
            dtpSOTo.Value = dtpSOFrom.Value
        End If

    End Sub
    Private Sub dtpSOTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpSOTo.KeyDown

        If e.KeyValue = 13 Then
            btnRefreshSOrds.PerformClick()
        End If

    End Sub
    Private Sub dtpSOTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSOTo.ValueChanged

        ' The mirror rule: moving To before From pulls From back to the same value.
        If dtpSOTo.Value < dtpSOFrom.Value Then
            dtpSOFrom.Value = dtpSOTo.Value
        End If

    End Sub
    ''' <summary>
    ''' Enter only starts a search when the box holds more than spaces, so a blank box never
    ''' triggers it.
    ''' </summary>
    Private Sub txtFindSO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindSO.KeyDown

        'If Not incase they press something else
        If Trim(txtFindSO.Text) <> "" Then
            If e.KeyValue = 13 Then
                btnFindSO.PerformClick()
            End If
        End If

    End Sub
    Private Sub txtFindSO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindSO.KeyPress

        'numeric only
        If Not Char.IsNumber(e.KeyChar) Then
            Dim iAsc As Integer = Asc(e.KeyChar)
            If iAsc.ToString <> 8 Then
                e.Handled = True
            End If
        End If

    End Sub
    Private Sub txtFindSO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindSO.TextChanged


    End Sub

#End Region


End Class
