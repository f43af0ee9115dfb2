' Loads purchase-order collation lines for a list of order numbers and shows them three ways: item
' lines kept separate per order, item lines merged across orders, and a spend summary per supplier
' in a ListView. The two grid routines build nearly the same query against s3POCOLLATION, run it
' on the myDad OleDb connection, and then style cells by fixed column position. The summary and
' the two lookup helpers use ADODB recordsets on myDad's other connection. Every routine uses only
' lines with USEME 'True' and ITEMORDERED 'False', and each inserts myOrdNos verbatim inside IN
' (...), so callers must pass a ready comma-separated list.
Imports System.Data.OleDb
Imports ADODB
Imports System.Math


Partial Public Class frmPOCollation1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills myDGView with one row per distinct item line within each order and marks where each
    ''' order's block starts. Run after any change to the collation table, because each call
    ''' rebuilds the query and rebinds a new DataTable.
    ''' </summary>
    Private Sub ShowContinuousItems(ByVal myOrdNos As String, ByVal myDGView As DataGridView)
        Dim myCmd As OleDbDataAdapter
        Dim myTable As DataTable
        Dim myQry As String
        Dim myFilter As String
        Dim myColour As Integer                            'Colour used to show which lines are for the same order
        Dim myLoop As Integer

        myQry = ""
        myFilter = ""

        ' The filter text is placed directly between the closing WHERE condition and GROUP BY. It
        ' must therefore be empty, or a complete " AND ..." fragment that ends with a space.
        myFilter = GetItemFilter()
        ' Qty Req is a correlated subquery. It sums NEWQTY over every collation line with the same
        ' SUPPID, STOCKSUPPID and ORDNO as the outer row, so duplicate lines for one item in one
        ' order add together rather than appearing twice.
        myQry = "SELECT (SELECT SUM(NEWQTY) AS QTY FROM s3POCOLLATION "
        myQry += "WHERE (SUPPID = s3POCOLLATIONTEMP_1.SUPPID) AND (STOCKSUPPID = s3POCOLLATIONTEMP_1.STOCKSUPPID) AND (ORDNO IN (" & myOrdNos & ")) AND (ITEMORDERED = 'False') AND (USEME = 'True') AND (ORDNO = s3POCOLLATIONTEMP_1.ORDNO)) AS [Qty Req], "
        myQry += "ISNULL(s3POCOLLATIONTEMP_1.PACKSIZE,1) AS PackSize, s3POCOLLATIONTEMP_1.SUPPCODE AS [Item Code], s3POCOLLATIONTEMP_1.SUPPDESC AS Description, "
        myQry += "s3POCOLLATIONTEMP_1.OURCODE AS [Our Code], s3SUPPLIERS.sCODE AS [Supp Code], s3SUPPLIERS.sCOMPANYNAME AS Supplier, "
        myQry += "s3POCOLLATIONTEMP_1.LEADTIME AS [Lead Time], s3POCOLLATIONTEMP_1.PRICE AS Price, "
        ' Tot Ex Vat is summed quantity × pack size × price, with a missing pack size counted as
        ' 1. For example, a quantity of 10 with pack 2 at price 1.50 gives 30.00.
        myQry += "(SELECT SUM(NEWQTY) * ISNULL(s3POCOLLATIONTEMP_1.PACKSIZE,1) * s3POCOLLATIONTEMP_1.PRICE AS TOT "
        myQry += "FROM s3POCOLLATION AS s3POCOLLATIONTEMP_2 "
        myQry += "WHERE (SUPPID = s3POCOLLATIONTEMP_1.SUPPID) AND (STOCKSUPPID = s3POCOLLATIONTEMP_1.STOCKSUPPID) AND (ORDNO IN (" & myOrdNos & ")) AND (ITEMORDERED = 'False') AND (USEME = 'True') AND (ORDNO = s3POCOLLATIONTEMP_1.ORDNO)) AS [Tot Ex Vat], "
        ' VAT takes the same total, divides it by 100 and multiplies it by the form's myVAT rate,
        ' which is inserted as text. With a rate of 20, the 30.00 example gives 6.00.
        myQry += "(SELECT SUM(NEWQTY) * ISNULL(s3POCOLLATIONTEMP_1.PACKSIZE,1) * s3POCOLLATIONTEMP_1.PRICE / 100 * " & myVAT.ToString & " AS TOTVAT "
        myQry += "FROM s3POCOLLATION AS s3POCOLLATIONTEMP_3 "
        myQry += "WHERE (SUPPID = s3POCOLLATIONTEMP_1.SUPPID) AND (STOCKSUPPID = s3POCOLLATIONTEMP_1.STOCKSUPPID) AND (ORDNO IN (" & myOrdNos & ")) AND (ITEMORDERED = 'False') AND (USEME = 'True') AND (ORDNO = s3POCOLLATIONTEMP_1.ORDNO)) AS [VAT], "
        ' Total adds the ex-VAT and VAT subqueries, so the example row shows 36.00. In SQL, if
        ' either side is NULL the whole sum is NULL.
        myQry += "(SELECT SUM(NEWQTY) * ISNULL(s3POCOLLATIONTEMP_1.PACKSIZE,1) * s3POCOLLATIONTEMP_1.PRICE AS TOT "
        myQry += "FROM s3POCOLLATION AS s3POCOLLATIONTEMP_4 "
        myQry += "WHERE (SUPPID = s3POCOLLATIONTEMP_1.SUPPID) AND (STOCKSUPPID = s3POCOLLATIONTEMP_1.STOCKSUPPID) AND (ORDNO IN (" & myOrdNos & ")) AND (ITEMORDERED = 'False') AND (USEME = 'True') AND (ORDNO = s3POCOLLATIONTEMP_1.ORDNO)) + "
        myQry += "(SELECT SUM(NEWQTY) * ISNULL(s3POCOLLATIONTEMP_1.PACKSIZE,1) * s3POCOLLATIONTEMP_1.PRICE / 100 * " & myVAT.ToString & " AS TOTVAT "
        myQry += "FROM s3POCOLLATION AS s3POCOLLATIONTEMP_5 "
        myQry += "WHERE (SUPPID = s3POCOLLATIONTEMP_1.SUPPID) AND (STOCKSUPPID = s3POCOLLATIONTEMP_1.STOCKSUPPID) AND (ORDNO IN (" & myOrdNos & ")) AND (ITEMORDERED = 'False') AND (USEME = 'True') AND (ORDNO = s3POCOLLATIONTEMP_1.ORDNO)) AS [Total], "
        ' Ordered shows 'Y' only when ITEMORDERED is 'True'. The WHERE clause keeps only 'False'
        ' rows, so this column reads '' for every row returned here.
        myQry += "CASE WHEN s3POCOLLATIONTEMP_1.ITEMORDERED = 'True' THEN 'Y' ELSE '' END AS Ordered, s3POCOLLATIONTEMP_1.POID AS [P.O. No], "
        ' Other Supps is 'Y' when the range costing that owns this STOCKSUPPID joins to more than
        ' one s3STOCKSUPPS record, meaning the item has alternative suppliers.
        myQry += "CASE WHEN (SELECT COUNT(s3STOCKSUPPS.SYSID) AS SUPPCOUNT "
        myQry += "FROM s3STOCKRANGECOSTING LEFT OUTER JOIN "
        myQry += "s3STOCKSUPPS ON s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID AND "
        myQry += "s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID LEFT OUTER JOIN "
        myQry += "s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID "
        myQry += "WHERE (s3STOCKSUPPLIERS.SYSID = s3POCOLLATIONTEMP_1.STOCKSUPPID)) > 1 THEN 'Y' ELSE '' END AS [Other Supps], "
        ' These trailing columns land at positions 15 to 21, with ORDNO at 19. The order-colour
        ' loop reads ORDNO by that position.
        myQry += "s3POCOLLATIONTEMP_1.SUPPID, s3POCOLLATIONTEMP_1.STOCKSUPPID, "
        myQry += "s3POCOLLATIONTEMP_1.BOMID, s3POCOLLATIONTEMP_1.RANGECOSTID, s3POCOLLATIONTEMP_1.ORDNO, "
        myQry += "s3POCOLLATIONTEMP_1.MAXLVL,s3POCOLLATIONTEMP_1.STOCKTYPE "
        myQry += "FROM s3POCOLLATION AS s3POCOLLATIONTEMP_1 LEFT OUTER JOIN "
        myQry += "s3SUPPLIERS ON s3POCOLLATIONTEMP_1.SUPPID = s3SUPPLIERS.SYSID "
        myQry += "WHERE (s3POCOLLATIONTEMP_1.ORDNO in ( " & myOrdNos & ")) "
        myQry += "AND (s3POCOLLATIONTEMP_1.USEME = 'True') AND  (s3POCOLLATIONTEMP_1.ITEMORDERED = 'False') "
        myQry += myFilter
        ' Grouping on ORDNO first stops identical items from different orders merging, which is
        ' what separates this view from the collated one.
        myQry += "GROUP BY s3POCOLLATIONTEMP_1.ORDNO, s3POCOLLATIONTEMP_1.SUPPCODE, s3POCOLLATIONTEMP_1.SUPPDESC, "
        myQry += "s3POCOLLATIONTEMP_1.OURCODE, s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3POCOLLATIONTEMP_1.LEADTIME, "
        myQry += "s3POCOLLATIONTEMP_1.PRICE, s3POCOLLATIONTEMP_1.ITEMORDERED, "
        myQry += "s3POCOLLATIONTEMP_1.SUPPID, s3POCOLLATIONTEMP_1.STOCKSUPPID, s3POCOLLATIONTEMP_1.POID, "
        myQry += "s3POCOLLATIONTEMP_1.BOMID, s3POCOLLATIONTEMP_1.RANGECOSTID, s3POCOLLATIONTEMP_1.ORDNO, "
        myQry += "s3POCOLLATIONTEMP_1.MAXLVL, s3POCOLLATIONTEMP_1.STOCKTYPE, s3POCOLLATIONTEMP_1.PACKSIZE "
        ' Sorting by ORDNO keeps each order's rows together. The colour marking below depends on
        ' this, because it only compares each row with the previous order number.
        myQry += "ORDER BY s3POCOLLATIONTEMP_1.ORDNO,SUPPLIER"
        myCmd = New System.Data.OleDb.OleDbDataAdapter(myQry, myDad.myOleConnection)
        myTable = New DataTable("Continuous Supplier Items")
        ' Fill opens the connection if it is closed and returns it to its earlier state
        ' afterwards.
        myCmd.Fill(myTable)
        ' Binding creates grid columns in SELECT order: 0 Qty Req, 1 PackSize, 2 Item Code, 3
        ' Description, 4 Our Code, 5 Supp Code, 6 Supplier, 7 Lead Time, 8 Price, 9 Tot Ex Vat, 10
        ' VAT, 11 Total, 12 Ordered, 13 P.O. No, 14 Other Supps. Reordering the query shifts every
        ' index used below.
        myDGView.DataSource = myTable
        'SET COLUMN WIDTHS AND STYLES
        myDGView.Columns(0).Width = 40
        myDGView.Columns(1).Width = 60
        myDGView.Columns(2).Width = 80
        myDGView.Columns(4).Width = 80
        myDGView.Columns(5).Width = 55
        myDGView.Columns(6).Width = 70
        myDGView.Columns(7).Width = 40
        myDGView.Columns(8).Width = 70
        myDGView.Columns(9).Width = 70
        myDGView.Columns(10).Width = 70
        myDGView.Columns(11).Width = 80
        myDGView.Columns(12).Width = 50
        myDGView.Columns(13).Width = 50

        ' The "n" format shows the three money columns with thousand separators and two decimals.
        myDGView.Columns(9).DefaultCellStyle.Format = "n"
        myDGView.Columns(10).DefaultCellStyle.Format = "n"
        myDGView.Columns(11).DefaultCellStyle.Format = "n"

        myDGView.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        myDGView.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        myDGView.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        myDGView.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        myDGView.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        'SET COLOURS TO SHOW DIFFERENT ORDERS
        myColour = 0
        ' myColour holds the last order number seen, starting at 0. For orders 101, 101 and 102,
        ' rows 0 and 2 get a black first cell with white text, marking where each order begins.
        For myLoop = 0 To myDGView.Rows.Count - 1 Step 1
            'THIS SETS COLOURS
            If myColour <> myDGView.Rows(myLoop).Cells(19).Value Then
                myDGView.Rows(myLoop).Cells(0).Style.BackColor = Color.Black
                myDGView.Rows(myLoop).Cells(0).Style.ForeColor = Color.White
                myColour = myDGView.Rows(myLoop).Cells(19).Value
            End If
            'THIS SETS ITEMS NOT ORDERED TO DARKGRAY WITH BACK COLOUR OF MAIN SHEET
            If myDGView.Rows(myLoop).Cells(12).Value = "" Then
                ' With Ordered always '' here, each row is tested on Qty Req. A positive quantity
                ' highlights the row in yellow; otherwise its text turns dark grey on the grid's
                ' own background.
                If myDGView.Rows(myLoop).Cells(0).Value > 0 Then
                    myDGView.Rows(myLoop).DefaultCellStyle.BackColor = Color.Yellow
                Else
                    myDGView.Rows(myLoop).DefaultCellStyle.ForeColor = Color.DarkGray
                    myDGView.Rows(myLoop).DefaultCellStyle.BackColor = myDGView.BackgroundColor
                End If
            End If
            'THIS SETS ROWS ALREADY ADDED AS BOLD
            If myDGView.Rows(myLoop).Cells(14).Value = "Y" Then
                ' Column 14 is Other Supps, so rows for items that have more than one supplier
                ' link are drawn in the bold font borrowed from lblFontBold.
                myDGView.Rows(myLoop).DefaultCellStyle.Font = lblFontBold.Font
            End If
        Next myLoop
        'SET SORTMODE TO NONE FOR ALL COLUMNS
        For myLoop = 0 To myDGView.ColumnCount - 1 Step 1
            ' Sorting is turned off on every column so that users cannot reorder the rows. Keeping
            ' the query order keeps each order's rows together under its black marker.
            myDGView.Columns(myLoop).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        'DESELECT
        myDGView.ClearSelection()

    End Sub

    ''' <summary>
    ''' Fills myDGView with one row per item across all the listed orders, with quantities and money
    ''' totals combined over those orders.
    ''' </summary>
    Private Sub ShowCollatedItems(ByVal myOrdNos As String, ByVal myDGView As DataGridView)
        'THIS SHOWS ALL ORDER DETAIL LINES GROUPED SO THAT SUPPLIER ITEMS 
        'ARE GROUPED TOGETHER
        'THIS IS THE DEFAULT VIEW
        Dim myCmd As OleDbDataAdapter
        Dim myTable As DataTable
        Dim myQry As String
        Dim myFilter As String
        Dim myLoop As Integer

        myQry = ""
        myFilter = ""

        ' The same item filter is used here, and it has the same spacing requirement before GROUP
        ' BY.
        myFilter = GetItemFilter()
        myQry = "SELECT (SELECT SUM(NEWQTY) AS QTY FROM s3POCOLLATION "
        ' Unlike the continuous view, these subqueries are not tied to ORDNO, so Qty Req and the
        ' totals add up matching lines from every order in myOrdNos.
        myQry += "WHERE (SUPPID = s3POCOLLATIONTEMP_1.SUPPID) AND (STOCKSUPPID = s3POCOLLATIONTEMP_1.STOCKSUPPID) AND (ORDNO IN (" & myOrdNos & ")) AND (ITEMORDERED = 'False') AND (USEME = 'True')) AS [Qty Req], "
        myQry += "ISNULL(s3POCOLLATIONTEMP_1.PACKSIZE,1) AS PackSize, s3POCOLLATIONTEMP_1.SUPPCODE AS [Item Code], s3POCOLLATIONTEMP_1.SUPPDESC AS Description, "
        myQry += "s3POCOLLATIONTEMP_1.OURCODE AS [Our Code], s3SUPPLIERS.sCODE AS [Supp Code], s3SUPPLIERS.sCOMPANYNAME AS Supplier, "
        myQry += "s3POCOLLATIONTEMP_1.LEADTIME AS [Lead Time], s3POCOLLATIONTEMP_1.PRICE AS Price, "
        myQry += "(SELECT SUM(NEWQTY) * ISNULL(s3POCOLLATIONTEMP_1.PACKSIZE,1) * s3POCOLLATIONTEMP_1.PRICE AS TOT "
        myQry += "FROM s3POCOLLATION AS s3POCOLLATIONTEMP_2 "
        myQry += "WHERE (SUPPID = s3POCOLLATIONTEMP_1.SUPPID) AND (STOCKSUPPID = s3POCOLLATIONTEMP_1.STOCKSUPPID) AND (ORDNO IN (" & myOrdNos & ")) AND (ITEMORDERED = 'False') AND (USEME = 'True')) AS [Tot Ex Vat], "
        myQry += "(SELECT SUM(NEWQTY) * ISNULL(s3POCOLLATIONTEMP_1.PACKSIZE,1) * s3POCOLLATIONTEMP_1.PRICE / 100 * " & myVAT.ToString & " AS TOTVAT "
        myQry += "FROM s3POCOLLATION AS s3POCOLLATIONTEMP_3 "
        myQry += "WHERE (SUPPID = s3POCOLLATIONTEMP_1.SUPPID) AND (STOCKSUPPID = s3POCOLLATIONTEMP_1.STOCKSUPPID) AND (ORDNO IN (" & myOrdNos & ")) AND (ITEMORDERED = 'False') AND (USEME = 'True')) AS [VAT], "
        myQry += "(SELECT SUM(NEWQTY) * ISNULL(s3POCOLLATIONTEMP_1.PACKSIZE,1) * s3POCOLLATIONTEMP_1.PRICE AS TOT "
        myQry += "FROM s3POCOLLATION AS s3POCOLLATIONTEMP_4 "
        myQry += "WHERE (SUPPID = s3POCOLLATIONTEMP_1.SUPPID) AND (STOCKSUPPID = s3POCOLLATIONTEMP_1.STOCKSUPPID) AND (ORDNO IN (" & myOrdNos & ")) AND (ITEMORDERED = 'False') AND (USEME = 'True')) + "
        myQry += "(SELECT SUM(NEWQTY) * ISNULL(s3POCOLLATIONTEMP_1.PACKSIZE,1) * s3POCOLLATIONTEMP_1.PRICE / 100 * " & myVAT.ToString & " AS TOTVAT "
        myQry += "FROM s3POCOLLATION AS s3POCOLLATIONTEMP_5 "
        myQry += "WHERE (SUPPID = s3POCOLLATIONTEMP_1.SUPPID) AND (STOCKSUPPID = s3POCOLLATIONTEMP_1.STOCKSUPPID) AND (ORDNO IN (" & myOrdNos & ")) AND (ITEMORDERED = 'False') AND (USEME = 'True')) AS [Total], "
        myQry += "CASE WHEN s3POCOLLATIONTEMP_1.ITEMORDERED = 'True' THEN 'Y' ELSE '' END AS Ordered, s3POCOLLATIONTEMP_1.POID AS [P.O. No], "
        myQry += "CASE WHEN (SELECT COUNT(s3STOCKSUPPS.SYSID) AS SUPPCOUNT "
        myQry += "FROM s3STOCKRANGECOSTING LEFT OUTER JOIN "
        myQry += "s3STOCKSUPPS ON s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID AND "
        myQry += "s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID LEFT OUTER JOIN "
        myQry += "s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID "
        myQry += "WHERE (s3STOCKSUPPLIERS.SYSID = s3POCOLLATIONTEMP_1.STOCKSUPPID)) > 1 THEN 'Y' ELSE '' END AS [Other Supps], "
        myQry += "s3POCOLLATIONTEMP_1.SUPPID, s3POCOLLATIONTEMP_1.STOCKSUPPID, "
        myQry += "s3POCOLLATIONTEMP_1.BOMID, s3POCOLLATIONTEMP_1.RANGECOSTID, "
        myQry += "s3POCOLLATIONTEMP_1.MAXLVL,s3POCOLLATIONTEMP_1.STOCKTYPE "
        myQry += "FROM s3POCOLLATION AS s3POCOLLATIONTEMP_1 LEFT OUTER JOIN "
        myQry += "s3SUPPLIERS ON s3POCOLLATIONTEMP_1.SUPPID = s3SUPPLIERS.SYSID "
        myQry += "WHERE (s3POCOLLATIONTEMP_1.ORDNO in ( " & myOrdNos & ")) "
        myQry += "AND (s3POCOLLATIONTEMP_1.USEME = 'True') AND  (s3POCOLLATIONTEMP_1.ITEMORDERED = 'False') "
        myQry += myFilter
        ' GROUP BY leaves out ORDNO, so lines from different orders merge. Rows still stay
        ' separate when fields such as PRICE, POID or PACKSIZE differ.
        myQry += "GROUP BY s3POCOLLATIONTEMP_1.SUPPCODE, s3POCOLLATIONTEMP_1.SUPPDESC, "
        myQry += "s3POCOLLATIONTEMP_1.OURCODE, s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3POCOLLATIONTEMP_1.LEADTIME, "
        myQry += "s3POCOLLATIONTEMP_1.PRICE, s3POCOLLATIONTEMP_1.ITEMORDERED, "
        myQry += "s3POCOLLATIONTEMP_1.SUPPID, s3POCOLLATIONTEMP_1.STOCKSUPPID, s3POCOLLATIONTEMP_1.POID, "
        myQry += "s3POCOLLATIONTEMP_1.BOMID, s3POCOLLATIONTEMP_1.RANGECOSTID, "
        myQry += "s3POCOLLATIONTEMP_1.MAXLVL, s3POCOLLATIONTEMP_1.STOCKTYPE, s3POCOLLATIONTEMP_1.PACKSIZE "
        ' With ORDNO absent from the select list, the trailing columns are 15 SUPPID, 16
        ' STOCKSUPPID, 17 BOMID, 18 RANGECOSTID, 19 MAXLVL and 20 STOCKTYPE.
        myQry += "ORDER BY Supplier"

        myCmd = New System.Data.OleDb.OleDbDataAdapter(myQry, myDad.myOleConnection)
        myTable = New DataTable("Collated Supplier Items")
        myCmd.Fill(myTable)
        myDGView.DataSource = myTable
        'SET COLUMN WIDTHS AND STYLES
        myDGView.Columns(0).Width = 40
        myDGView.Columns(1).Width = 60
        myDGView.Columns(2).Width = 80
        myDGView.Columns(4).Width = 80
        myDGView.Columns(5).Width = 55
        myDGView.Columns(6).Width = 70
        myDGView.Columns(7).Width = 40
        myDGView.Columns(8).Width = 70
        myDGView.Columns(9).Width = 70
        myDGView.Columns(10).Width = 70
        myDGView.Columns(11).Width = 80
        myDGView.Columns(12).Width = 50
        myDGView.Columns(13).Width = 50

        myDGView.Columns(9).DefaultCellStyle.Format = "n"
        myDGView.Columns(10).DefaultCellStyle.Format = "n"
        myDGView.Columns(11).DefaultCellStyle.Format = "n"

        myDGView.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        myDGView.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        myDGView.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        myDGView.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        myDGView.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        'SET COLOURS AND BOLD FONT TO ITEMS ALREADY ADDED
        For myLoop = 0 To myDGView.Rows.Count - 1 Step 1
            'THIS SETS ITEMS NOT ORDERED TO DARKGRAY WITH BACK COLOUR OF MAIN SHEET
            If myDGView.Rows(myLoop).Cells(12).Value = "" Then
                'IF QTY REQUIRED > 0 THEN YELLOW
                If myDGView.Rows(myLoop).Cells(0).Value > 0 Then
                    ' A positive combined quantity highlights the row in yellow. A zero quantity
                    ' greys it out the same way the continuous view does.
                    myDGView.Rows(myLoop).DefaultCellStyle.BackColor = Color.Yellow
                Else
                    myDGView.Rows(myLoop).DefaultCellStyle.ForeColor = Color.DarkGray
                    myDGView.Rows(myLoop).DefaultCellStyle.BackColor = myDGView.BackgroundColor
                End If
            End If
            If myDGView.Rows(myLoop).Cells(14).Value = "Y" Then
                ' Rows whose item has other suppliers (Other Supps 'Y') are drawn bold.
                myDGView.Rows(myLoop).DefaultCellStyle.Font = lblFontBold.Font
            End If
            'THIS SETS ITEMS INACTIVE (WITH NO PRICE) TO RED
            If Not IsItemAvail(myDGView.Rows(myLoop).Cells(17).Value) = True Then
                ' Column 17 holds BOMID, which is passed to IsItemAvail. This step runs after the
                ' grey styling, so a red foreground replaces dark grey for items it reports as
                ' unavailable.
                myDGView.Rows(myLoop).DefaultCellStyle.ForeColor = Color.Red
            End If
        Next myLoop
        'SET SORTMODE TO NONE FOR ALL COLUMNS
        For myLoop = 0 To myDGView.ColumnCount - 1 Step 1
            myDGView.Columns(myLoop).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        'DESELECT
        myDGView.ClearSelection()
    End Sub


    ''' <summary>
    ''' Lists each supplier that has outstanding quantity on the chosen orders, with its quantity,
    ''' ex-VAT, VAT and inc-VAT totals and a minimum-spend check. It also sets myBtn's caption to
    ''' show whether anything can be bought.
    ''' </summary>
    Private Sub ShowCollatedSummary(ByVal myOrdNos As String, ByVal myLV As ListView, ByVal myBtn As Button)

        ' THIS SUB FINDS ALL THE DISTINCT SUPPLIERS FOR ITEMS NOT ORDERED AND
        ' ADDS THEM TO THE LISTVIEW
        Dim myQry As String
        Dim myQty As Integer
        Dim myTotPrice As Double
        ' This local myVAT hides the form-level rate used by the grid queries. The VAT in this
        ' summary comes from cnstVATVALUE instead.
        Dim myVAT As Double
        Dim myTotIncVAT As Double
        Dim myTOTQTY As Integer
        Dim myTOTEX As Double
        Dim myTOTVAT As Double
        Dim myTOTINC As Double
        Dim myRS As Recordset
        Dim myItem As ListViewItem
        Dim myMinLevel As Double                           'Supplier Item Min
        Dim myMsg As String
        Dim myFilter As String

        myLV.Items.Clear()
        ' The button keeps this caption unless at least one supplier ends up with a positive
        ' quantity.
        myBtn.Text = "No Items to Buy"
        ' LISTVIEW
        myLV.Items.Clear()

        myQry = ""
        myMsg = ""
        myFilter = ""
        ' GetSuppFilter's text is added after the last condition both here and in every GetSum
        ' call. In the GetSum calls no space comes before it, so the fragment must start with its
        ' own leading space and AND.
        myFilter = GetSuppFilter()
        myRS = New ADODB.Recordset
        myQty = 0
        myTotPrice = 0.0
        myTotIncVAT = 0.0
        myTOTQTY = 0
        myTOTEX = 0.0
        myTOTVAT = 0.0
        myTOTINC = 0.0

        ' ISNULL maps lines with no matching supplier to name '' and SYSID 0, so those lines still
        ' form one group in the summary.
        myQry = "SELECT DISTINCT ISNULL(s3SUPPLIERS.sCOMPANYNAME,'') AS sCOMPANYNAME, ISNULL(s3SUPPLIERS.SYSID,0) AS SYSID "
        myQry += "FROM s3POCOLLATION AS s3POCOLLATION LEFT OUTER JOIN "
        myQry += "s3SUPPLIERS ON s3POCOLLATION.SUPPID = s3SUPPLIERS.SYSID "
        myQry += "WHERE (s3POCOLLATION.ORDNO in (" & myOrdNos & ")) AND (s3POCOLLATION.ITEMORDERED = 'False') "
        myQry += "AND (s3POCOLLATION.USEME = 'True') " & myFilter
        myQry += " ORDER BY sCOMPANYNAME ASC"

        ' NOW DIPLAY ALL DISTINCT SUPPLIERS NOT ORDERED ITEMS
        myRS.Open(myQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)
        ' A keyset cursor reports a true RecordCount, so an empty result skips the loop and leaves
        ' the list empty.
        If myRS.RecordCount > 0 Then
            myRS.MoveFirst()
            Do While Not myRS.EOF
                ' ALL SUPPLIER ITEMS (TOTAL COST, VAT AMOUNT AND TOTAL INC VAT)
                myItem = New ListViewItem
                ' Each supplier's quantity comes from a separate summing query with the same
                ' order, status and filter conditions. GetSum returns text, which is converted to
                ' Integer here.
                myQty = GetSum("NEWQTY", "s3POCOLLATION", "(SUPPID = " & myRS.Fields("SYSID").Value.ToString & ") AND (ORDNO in (" & myOrdNos & ")) AND (ITEMORDERED = 'False') AND (USEME='True')" & myFilter)
                ' Suppliers whose lines add up to zero quantity get no ListView row and add
                ' nothing to the grand totals.
                If myQty > 0 Then
                    myItem.SubItems(0).Text = myRS.Fields("sCOMPANYNAME").Value
                    myItem.SubItems.Add("")
                    myTOTQTY += myQty
                    myItem.SubItems(1).Text = myQty
                    myItem.SubItems.Add("")
                    myTotPrice = GetSum("TOTPRICE", "s3POCOLLATION", "(SUPPID = " & myRS.Fields("SYSID").Value.ToString & ") AND (ORDNO in (" & myOrdNos & ")) AND (ITEMORDERED = 'False') AND (USEME='True')" & myFilter)
                    myTOTEX += myTotPrice
                    ' Column 2 shows the summed TOTPRICE of the supplier's lines, rounded to two
                    ' decimals for display.
                    myItem.SubItems(2).Text = Format(myTotPrice, "0.00")
                    myItem.SubItems.Add("")
                    ' VAT sums TOTPRICE again and applies cnstVATVALUE as a percentage. If that
                    ' value were 20, a 100.00 total would give 20.00.
                    myVAT = GetSum("TOTPRICE", "s3POCOLLATION", "(SUPPID = " & myRS.Fields("SYSID").Value.ToString & ") AND (ORDNO in (" & myOrdNos & ")) AND (ITEMORDERED = 'False') AND (USEME='True')" & myFilter) / 100 * cnstVATVALUE
                    myTOTVAT += myVAT
                    myItem.SubItems(3).Text = Format(myVAT, "0.00")
                    myItem.SubItems.Add("")
                    ' The inc-VAT figure is built from the two rounded texts rather than the raw
                    ' doubles. For example, 100.004 and 20.0008 show as 100.00 and 20.00, so the
                    ' total shows exactly 120.00.
                    myTotIncVAT = Val(myItem.SubItems(2).Text) + Val(myItem.SubItems(3).Text)
                    myTOTINC += myTotIncVAT
                    myItem.SubItems(4).Text = Format(myTotIncVAT, "0.00")

                    ' Subitems 5 to 9 start blank. Only the first row later receives the grand
                    ' totals in positions 6 to 9.
                    myItem.SubItems.Add("")
                    myItem.SubItems(5).Text = ""
                    myItem.SubItems.Add("")
                    myItem.SubItems(6).Text = ""
                    myItem.SubItems.Add("")
                    myItem.SubItems(7).Text = ""
                    myItem.SubItems.Add("")
                    myItem.SubItems(8).Text = ""
                    myItem.SubItems.Add("")
                    myItem.SubItems(9).Text = ""
                    myItem.SubItems.Add("")
                    ' Subitem 10 keeps the supplier SYSID as text, so code working with the list
                    ' can find the supplier behind each row.
                    myItem.SubItems(10).Text = myRS.Fields("SYSID").Value.ToString
                    myItem.SubItems.Add("")
                    myMinLevel = GetSupplierMinSpend(myRS.Fields("SYSID").Value.ToString)
                    ' A minimum of 0 means "No Limit" with a green row. A minimum below the
                    ' inc-VAT total gives "Ok". Anything else, including a total exactly equal to
                    ' the minimum, gives "Below Min Spend" with a red row.
                    Select Case myMinLevel
                        Case Is = 0
                            myMsg = "No Limit"
                            myItem.BackColor = Color.Green
                        Case Is < myTotIncVAT
                            myMsg = "Ok"
                            myItem.BackColor = Color.Green
                        Case Else
                            myMsg = "Below Min Spend"
                            myItem.BackColor = Color.Red
                    End Select
                    myItem.SubItems(11).Text = myMsg
                    myItem.SubItems.Add("")
                    ' Every supplier row starts ticked.
                    myItem.Checked = True
                    myLV.Items.Add(myItem)
                End If
                myRS.MoveNext()
            Loop
            ' A positive grand quantity means at least one row was added, so Items(0) exists when
            ' the grand totals are written into it.
            If myTOTQTY > 0 Then
                myBtn.Text = "Buy Items"
                myLV.Items(0).SubItems(6).Text = myTOTQTY
                myLV.Items(0).SubItems(7).Text = Format(myTOTEX, "0.00")
                myLV.Items(0).SubItems(8).Text = Format(myTOTVAT, "0.00")
                myLV.Items(0).SubItems(9).Text = Format(myTOTINC, "0.00")
            End If
        End If
        ' The recordset is closed whether or not any suppliers were found.
        myRS.Close()
    End Sub


    ''' <summary>
    ''' Sums one column of a table under a WHERE clause and returns the result as text. All three
    ''' arguments are inserted unchanged into the SQL, so the caller supplies valid names and
    ''' conditions.
    ''' </summary>
    Private Function GetSum(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String) As String
        ' THIS FUNCTION RETURNS A SUM
        GetSum = "0"
        Dim myQry As String
        Dim myRS As Recordset
        myQry = ""
        myRS = New ADODB.Recordset

        ' ISNULL turns the NULL that SUM gives when no rows match into 0, so callers always get a
        ' number.
        myQry = "SELECT ISNULL(SUM(" & myField & "),0) AS mySUM FROM " & myTable & " WHERE " & myWhere
        myRS.Open(myQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)
        GetSum = myRS.Fields("mySUM").Value

        myRS.Close()
    End Function

    ''' <summary>
    ''' Reports whether s3POCOLLATION already holds a line for the given order detail,
    ''' stock-supplier and BOM system IDs. Callers can use it to avoid inserting duplicates.
    ''' </summary>
    Private Function CheckItemAdded(ByVal myOrdDetID As String, _
                                    ByVal myBOMID As String, _
                                    ByVal myBOMSYSID As String) As Boolean
        ' This function checks if an item is already added to the collation table 

        CheckItemAdded = False
        Dim myQry As String
        Dim myRS As Recordset
        myQry = ""
        myRS = New ADODB.Recordset

        ' Blank IDs become "0" so that the numeric comparisons in the query stay valid SQL. A
        ' blank argument then matches only rows where that column is 0.
        If myOrdDetID = "" Then myOrdDetID = "0"
        If myBOMID = "" Then myBOMID = "0"
        If myBOMSYSID = "" Then myBOMSYSID = "0"
        ' The myBOMID argument is compared with the STOCKSUPPID column, not with BOMID.
        myQry = "SELECT * FROM s3POCOLLATION WHERE ORDDETID=" _
            & myOrdDetID _
            & " AND STOCKSUPPID=" _
            & myBOMID _
            & " AND BOMSYSID=" _
            & myBOMSYSID

        myRS.Open(myQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)
        ' Any matching row, even more than one, makes the result True. With no rows it stays
        ' False.
        If myRS.RecordCount > 0 Then
            CheckItemAdded = True
        End If
        myRS.Close()

    End Function

    Private Function GroupItems() As Boolean


    End Function

    Private Sub ShowSummary(ByVal myNOITEMSFOUNDS As Boolean, ByVal myCommOutlet As Boolean)
    End Sub

    Private Sub SaveTempPo(ByVal myCommOutlet As Boolean)

    End Sub

    Private Sub SaveTempCollatedPo(ByVal myCommOutlet As Boolean)

    End Sub

End Class
