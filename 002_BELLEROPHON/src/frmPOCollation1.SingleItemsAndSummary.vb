' Builds the purchase-order collation views for one order number: a per-item grid of supplier
' lines and a per-supplier summary list. Both read s3POCOLLATION rows flagged USEME for that
' order. The item grid appends the fragment from GetItemFilter, while the summary appends the
' fragment GetSuppFilter builds from the chkbToOrder, chkbStock and chkbAppl check boxes.
' ShowSingleItems binds its query result to dgSuppItems and then styles rows by column position,
' so those indexes follow the SELECT order. ShowSingleSummary adds one list row per supplier with
' quantity, amounts, VAT and a min-spend status, then writes the grand totals into the first row.
Partial Public Class frmPOCollation1
    Inherits System.Windows.Forms.Form

#Region "VariableDeclarations"

#End Region 'VariableDeclarations

#Region "GridEnhancements"

    ''' <summary>
    ''' Returns a SQL fragment that starts with AND, to be appended after a WHERE clause on
    ''' s3POCOLLATION, or an empty string for no restriction. With one box checked: To Order gives
    ''' MAXLVL&lt;=1 excluding stock types 15 and 16, Stock gives MAXLVL&gt;1, and Appl gives stock
    ''' types 15 and 16 only. With two boxes checked, one combined clause replaces the single
    ''' clauses. With all three or none checked the result is empty, so every row passes.
    ''' </summary>
    Private Function GetSuppFilter() As String

        Dim strFilter As String = ""

        Dim strToOrder As String = ""
        Dim strStock As String
        Dim strAppl As String

        strStock = ""
        strAppl = ""

        If chkbToOrder.Checked = True Then
            strToOrder = " AND (s3POCOLLATION.MAXLVL<=1) AND (s3POCOLLATION.STOCKTYPE NOT IN (15,16)) "
        End If

        If chkbStock.Checked = True Then
            strStock = " AND (s3POCOLLATION.MAXLVL>1) "
        End If

        If chkbAppl.Checked = True Then
            strAppl = " AND (s3POCOLLATION.STOCKTYPE IN (15,16)) "
        End If

        ' The pair blocks run after the single ones and blank the clause they absorb, so only one
        ' fragment survives for any pair. For example, To Order plus Stock leaves just the
        ' STOCKTYPE NOT IN (15,16) test, and its MAXLVL test only drops rows whose MAXLVL is NULL.
        If chkbToOrder.Checked = True And chkbStock.Checked = True Then
            strToOrder = " AND (s3POCOLLATION.MAXLVL<=1 OR s3POCOLLATION.MAXLVL>1) AND (s3POCOLLATION.STOCKTYPE NOT IN (15,16)) "
            strStock = ""
        End If

        If chkbAppl.Checked = True And chkbStock.Checked = True Then
            strAppl = " AND ((s3POCOLLATION.MAXLVL > 1) OR (s3POCOLLATION.STOCKTYPE IN(15,16))) "
            strStock = ""
        End If

        If chkbAppl.Checked = True And chkbToOrder.Checked = True Then
            strAppl = " AND ((s3POCOLLATION.MAXLVL <= 1) OR (s3POCOLLATION.STOCKTYPE IN(15,16))) "
            strToOrder = ""
        End If

        ' With all three boxes checked, the pair blocks above have already set combined clauses,
        ' so this block has to come last to clear them and return no filter.
        If chkbToOrder.Checked = True And chkbStock.Checked = True And chkbAppl.Checked = True Then
            strToOrder = ""
            strStock = ""
            strAppl = ""
        End If

        strFilter = strToOrder & strStock & strAppl

        Return strFilter

    End Function
    ''' <summary>
    ''' Loads one row per grouped collation line for the order into dgSuppItems and then styles it.
    ''' Each subquery re-sums NEWQTY over every s3POCOLLATION row with the same SUPPID, STOCKSUPPID
    ''' and order, without the USEME or item filter. For example, a summed qty of 10, a NULL
    ''' PACKSIZE (taken as 1) and a price of 1.50 give Tot Ex Vat 15.00; with myVAT at 20 that gives
    ''' VAT 3.00 and Total 18.00.
    ''' </summary>
    Private Sub ShowSingleItems(ByVal myOrdNo As String)

        'set the correct filters for the item selection
        'this goes and checks if the item is to order, stock or appl
        Dim sql As String = ""

        Dim strToOrder As String

        strToOrder = ""

        ' The returned text is appended straight after the USEME condition and before GROUP BY, so
        ' it has to be empty or begin with a connective such as AND.
        strToOrder = GetItemFilter()

        sql = "SELECT (SELECT SUM(NEWQTY) AS QTY FROM s3POCOLLATION "
        sql = sql & "WHERE (SUPPID = s3POCOLLATIONTEMP_1.SUPPID) AND (STOCKSUPPID = s3POCOLLATIONTEMP_1.STOCKSUPPID) AND (ORDNO = ?)) AS [Qty Req], "
        sql = sql & "ISNULL(s3POCOLLATIONTEMP_1.PACKSIZE,1) AS PackSize, s3POCOLLATIONTEMP_1.SUPPCODE AS [Item Code], s3POCOLLATIONTEMP_1.SUPPDESC AS Description, "
        sql = sql & "s3POCOLLATIONTEMP_1.OURCODE AS [Our Code], s3SUPPLIERS.sCODE AS [Supp Code], s3SUPPLIERS.sCOMPANYNAME AS Supplier, "
        sql = sql & "s3POCOLLATIONTEMP_1.LEADTIME AS [Lead Time], s3POCOLLATIONTEMP_1.PRICE AS Price, "
        sql = sql & "(SELECT SUM(NEWQTY) * ISNULL(s3POCOLLATIONTEMP_1.PACKSIZE,1) * s3POCOLLATIONTEMP_1.PRICE TOT "
        sql = sql & "FROM s3POCOLLATION AS s3POCOLLATIONTEMP_2 "
        sql = sql & "WHERE (SUPPID = s3POCOLLATIONTEMP_1.SUPPID) AND (STOCKSUPPID = s3POCOLLATIONTEMP_1.STOCKSUPPID) AND (ORDNO = ?)) AS [Tot Ex Vat], "
        ' myVAT is written into the SQL text as a literal percentage rather than passed as a
        ' parameter, so it adds no ? marker.
        sql = sql & "(SELECT SUM(NEWQTY) * ISNULL(s3POCOLLATIONTEMP_1.PACKSIZE,1) * s3POCOLLATIONTEMP_1.PRICE / 100 * " & myVAT.ToString() & " AS TOTVAT "
        sql = sql & "FROM s3POCOLLATION AS s3POCOLLATIONTEMP_3 "
        sql = sql & "WHERE (SUPPID = s3POCOLLATIONTEMP_1.SUPPID) AND (STOCKSUPPID = s3POCOLLATIONTEMP_1.STOCKSUPPID) AND (ORDNO = ?)) AS [VAT], "
        sql = sql & "(SELECT SUM(NEWQTY) * ISNULL(s3POCOLLATIONTEMP_1.PACKSIZE,1) * s3POCOLLATIONTEMP_1.PRICE AS TOT "
        sql = sql & "FROM s3POCOLLATION AS s3POCOLLATIONTEMP_4 "
        sql = sql & "WHERE (SUPPID = s3POCOLLATIONTEMP_1.SUPPID) AND (STOCKSUPPID = s3POCOLLATIONTEMP_1.STOCKSUPPID) AND (ORDNO = ?)) + "
        sql = sql & "(SELECT SUM(NEWQTY) * ISNULL(s3POCOLLATIONTEMP_1.PACKSIZE,1) * s3POCOLLATIONTEMP_1.PRICE / 100 * " & myVAT.ToString() & " AS TOTVAT "
        sql = sql & "FROM s3POCOLLATION AS s3POCOLLATIONTEMP_5 "
        sql = sql & "WHERE (SUPPID = s3POCOLLATIONTEMP_1.SUPPID) AND (STOCKSUPPID = s3POCOLLATIONTEMP_1.STOCKSUPPID) AND (ORDNO = ?)) AS [Total], "
        ' The CASE always yields 'Y' or an empty string, never NULL, and the row loop below
        ' compares against those two values.
        sql = sql & "CASE WHEN s3POCOLLATIONTEMP_1.ITEMORDERED = 'True' THEN 'Y' ELSE '' END AS Ordered, s3POCOLLATIONTEMP_1.POID AS [P.O. No], "
        sql = sql & "CASE WHEN (SELECT COUNT(s3STOCKSUPPS.SYSID) AS SUPPCOUNT "
        sql = sql & "FROM s3STOCKRANGECOSTING LEFT OUTER JOIN "
        sql = sql & "s3STOCKSUPPS ON s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID AND "
        sql = sql & "s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID LEFT OUTER JOIN "
        sql = sql & "s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID "
        sql = sql & "WHERE (s3STOCKSUPPLIERS.SYSID = s3POCOLLATIONTEMP_1.STOCKSUPPID)) > 1 THEN 'Y' ELSE '' END AS [Other Supps], "
        sql = sql & "s3POCOLLATIONTEMP_1.SUPPID, s3POCOLLATIONTEMP_1.STOCKSUPPID, "
        sql = sql & "s3POCOLLATIONTEMP_1.BOMID, s3POCOLLATIONTEMP_1.RANGECOSTID, s3POCOLLATIONTEMP_1.ORDNO, "
        sql = sql & "s3POCOLLATIONTEMP_1.MAXLVL,s3POCOLLATIONTEMP_1.STOCKTYPE "
        sql = sql & "FROM s3POCOLLATION AS s3POCOLLATIONTEMP_1 LEFT OUTER JOIN "
        sql = sql & "s3SUPPLIERS ON s3POCOLLATIONTEMP_1.SUPPID = s3SUPPLIERS.SYSID "
        ' This is the sixth ? marker. The parameter loop below adds exactly six values, so adding
        ' or removing a marker means changing that count.
        sql = sql & "WHERE (s3POCOLLATIONTEMP_1.ORDNO = ?) "
        sql = sql & "AND (s3POCOLLATIONTEMP_1.USEME = 'True') "
        sql = sql & strToOrder
        sql = sql & "GROUP BY s3POCOLLATIONTEMP_1.SUPPCODE, s3POCOLLATIONTEMP_1.SUPPDESC, "
        sql = sql & "s3POCOLLATIONTEMP_1.OURCODE, s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3POCOLLATIONTEMP_1.LEADTIME, "
        sql = sql & "s3POCOLLATIONTEMP_1.PRICE, s3POCOLLATIONTEMP_1.ITEMORDERED, "
        sql = sql & "s3POCOLLATIONTEMP_1.SUPPID, s3POCOLLATIONTEMP_1.STOCKSUPPID, s3POCOLLATIONTEMP_1.POID, "
        sql = sql & "s3POCOLLATIONTEMP_1.BOMID, s3POCOLLATIONTEMP_1.RANGECOSTID, s3POCOLLATIONTEMP_1.ORDNO, "
        sql = sql & "s3POCOLLATIONTEMP_1.MAXLVL, s3POCOLLATIONTEMP_1.STOCKTYPE, s3POCOLLATIONTEMP_1.PACKSIZE "
        sql = sql & "ORDER BY Supplier"


        Dim oleCmd As OleDb.OleDbDataAdapter
        oleCmd = New OleDb.OleDbDataAdapter(sql, myDad.myOleConnection)

        'one value for each order number marker, in the order they appear
        For n As Integer = 1 To 6
            oleCmd.SelectCommand.Parameters.AddWithValue("?", myOrdNo)
        Next

        Dim dt As New DataTable("Single Supplier Items")
        oleCmd.Fill(dt)
        Me.dgSuppItems.DataSource = dt

        ' Columns are addressed by their position in the SELECT list: 0 Qty Req, 8 Price, 9 to 11
        ' the money totals, 12 Ordered, 14 Other Supps and 17 BOMID. Column 3, Description, keeps
        ' its default width.
        dgSuppItems.Columns(0).Width = 40
        dgSuppItems.Columns(1).Width = 60
        dgSuppItems.Columns(2).Width = 80
        dgSuppItems.Columns(4).Width = 80
        dgSuppItems.Columns(5).Width = 55
        dgSuppItems.Columns(6).Width = 70
        dgSuppItems.Columns(7).Width = 40
        dgSuppItems.Columns(8).Width = 70
        dgSuppItems.Columns(9).Width = 70
        dgSuppItems.Columns(10).Width = 70
        dgSuppItems.Columns(11).Width = 80
        dgSuppItems.Columns(12).Width = 50
        dgSuppItems.Columns(13).Width = 50

        dgSuppItems.Columns(9).DefaultCellStyle.Format = "n"
        dgSuppItems.Columns(10).DefaultCellStyle.Format = "n"
        dgSuppItems.Columns(11).DefaultCellStyle.Format = "n"
        dgSuppItems.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgSuppItems.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgSuppItems.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgSuppItems.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgSuppItems.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Dim x As Integer = 0

        ' Rows not yet ordered turn yellow when quantity is required and grey otherwise, and Other
        ' Supps rows turn bold. Unpublished items turn red last, so the red text overrides the
        ' grey.
        For x = 0 To dgSuppItems.Rows.Count - 1
            If dgSuppItems.Rows.Item(x).Cells(12).Value = "" Then
                If dgSuppItems.Rows.Item(x).Cells(0).Value > 0 Then
                    dgSuppItems.Rows.Item(x).DefaultCellStyle.BackColor = Color.Yellow
                Else
                    dgSuppItems.Rows.Item(x).DefaultCellStyle.ForeColor = Color.DarkGray
                End If
            End If

            If dgSuppItems.Rows.Item(x).Cells(14).Value = "Y" Then
                dgSuppItems.Rows.Item(x).DefaultCellStyle.Font = lblFontBold.Font
            End If

            ' The value passed as the stock id is column 17, BOMID.
            If IsItemAvail((dgSuppItems.Rows.Item(x).Cells(17).Value)) = False Then
                dgSuppItems.Rows.Item(x).DefaultCellStyle.ForeColor = Color.Red
            End If
        Next

        For x = 0 To dgSuppItems.ColumnCount - 1
            dgSuppItems.Columns(x).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dgSuppItems.ClearSelection()

    End Sub
    ''' <summary>
    ''' Returns the sPUBLISH flag of the s3STOCKDESCRIPTION row whose sSTOCKID matches, read through
    ''' s3GBCode.GetBool. The id is written unquoted into the condition text.
    ''' </summary>
    Private Function IsItemAvail(ByVal myStockID As String) As Boolean

        Dim myAvail As Boolean = False

        myAvail = s3GBCode.GetBool("sPUBLISH", "s3STOCKDESCRIPTION", "sSTOCKID=" & myStockID, myDad)

        Return myAvail

    End Function
    ''' <summary>
    ''' Fills lviewSummary with one row per supplier of the order that still has unordered quantity,
    ''' or that is marked both create-SO and internal. Subitems 0 to 4 hold the name, quantity,
    ''' amount ex VAT, VAT and total; 10 holds the supplier id, 11 the min-spend status and 12 the
    ''' internal flag. Subitems 6 to 9 are blank except on the first row, which carries the grand
    ''' totals.
    ''' </summary>
    Private Sub ShowSingleSummary(ByVal myOrdNo As String)

        Dim qty As Integer

        lviewSummary.Items.Clear()
        ' The list and button text are reset before any check, so a rejected or empty order leaves
        ' an empty list labelled No Items to Buy.
        btGeneratePO.Text = "No Items to Buy"

        Dim itmX As ListViewItem
        Dim sql As String = ""
        Dim myRS As New ADODB.Recordset
        Dim myUnit As Double
        Dim myAmt As Double
        Dim myQty As Integer
        Dim myVat As Double = 0
        Dim myTot As Double
        Dim xUnit As Double
        Dim strToOrder As String
        Dim minSpend As Double = 0
        Dim status As String
        Dim newVat As Double

        status = ""
        strToOrder = ""

        strToOrder = GetSuppFilter()

        myQty = 0
        myAmt = 0
        myUnit = 0
        qty = 0
        myTot = 0
        newVat = 0
        xUnit = 0

        'the order number is written into the queries below, so only a number is accepted
        If Not IsNumeric(myOrdNo) Then
            Exit Sub
        End If

        'check if there are any items to supplier in this ord no

        sql = "SELECT DISTINCT "
        ' ISNULL keeps collation rows that the LEFT JOIN leaves unmatched, showing them as a
        ' supplier with an empty name and SYSID 0. It also makes both flags read False rather than
        ' NULL.
        sql = sql & "ISNULL(s3SUPPLIERS.sCOMPANYNAME, '') AS sCOMPANYNAME, ISNULL(s3SUPPLIERS.SYSID, 0) AS SYSID, ISNULL(s3SUPPLIERS.bCREATESO,'False') AS CREATESO, "
        sql = sql & "ISNULL(s3SUPPLIERS.bINTERNAL,'False') AS INTERNAL "
        sql = sql & "FROM s3POCOLLATION AS s3POCOLLATION LEFT OUTER JOIN "
        sql = sql & "s3SUPPLIERS ON s3POCOLLATION.SUPPID = s3SUPPLIERS.SYSID "
        sql = sql & "WHERE (s3POCOLLATION.ORDNO = " & myOrdNo & ") "
        sql = sql & "AND (s3POCOLLATION.USEME = 'True') " & strToOrder
        sql = sql & " ORDER BY sCOMPANYNAME ASC"


        ' A keyset cursor is opened so that RecordCount gives the row count tested below.
        myRS.Open(sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, -1)

        If myRS.RecordCount > 0 Then

            myRS.MoveFirst()

            Do While Not myRS.EOF

                itmX = New ListViewItem

                ' This sum and the ones below count only rows not yet ordered, so a supplier found
                ' by the DISTINCT query can still have zero quantity.
                myQty = GetSum("NEWQTY", "s3POCOLLATION", "(SUPPID = " & myRS.Fields("SYSID").Value.ToString & ") AND (ORDNO = " & myOrdNo & ") AND (ITEMORDERED = 'False') AND (USEME='True')" & strToOrder)

                ' And binds tighter than Or, so a supplier is listed when it has quantity, or when
                ' it is both create-SO and internal even with zero quantity.
                If myQty > 0 Or (myRS.Fields("CREATESO").Value = True) And (myRS.Fields("INTERNAL").Value = True) Then

                    itmX.SubItems(0).Text = myRS.Fields("sCOMPANYNAME").Value
                    ' A new ListViewItem starts with one subitem, so each Add reserves the next
                    ' index before it is set.
                    itmX.SubItems.Add("")
                    qty += myQty

                    itmX.SubItems(1).Text = myQty
                    itmX.SubItems.Add("")

                    myAmt = GetSum("TOTPRICE", "s3POCOLLATION", "(SUPPID = " & myRS.Fields("SYSID").Value.ToString & ") AND (ORDNO = " & myOrdNo & ") AND (ITEMORDERED = 'False') AND (USEME='True')" & strToOrder)
                    myTot += myAmt
                    itmX.SubItems(2).Text = Format(myAmt, "0.00")
                    itmX.SubItems.Add("")

                    ' VAT reruns the same TOTPRICE sum and applies s3GBCode.cnstVATVALUE as a
                    ' percentage; for example, 120.00 at 20 gives 24.00.
                    myVat = GetSum("TOTPRICE", "s3POCOLLATION", "(SUPPID = " & myRS.Fields("SYSID").Value.ToString & ") AND (ORDNO = " & myOrdNo & ") AND (ITEMORDERED = 'False') AND (USEME='True')" & strToOrder) / 100 * s3GBCode.cnstVATVALUE
                    newVat += myVat
                    itmX.SubItems(3).Text = Format(myVat, "0.00")
                    itmX.SubItems.Add("")

                    ' The total is rebuilt from the two formatted strings, so it adds values
                    ' already rounded to two decimals; for example, 10.004 and 2.0008 give 12.00.
                    myUnit = Val(itmX.SubItems(2).Text) + Val(itmX.SubItems(3).Text)
                    xUnit += myUnit

                    itmX.SubItems(4).Text = Format(myUnit, "0.00")
                    itmX.SubItems.Add("")


                    itmX.SubItems(5).Text = ""
                    itmX.SubItems.Add("")

                    itmX.SubItems(6).Text = ""
                    itmX.SubItems.Add("")

                    itmX.SubItems(7).Text = ""
                    itmX.SubItems.Add("")

                    itmX.SubItems(8).Text = ""
                    itmX.SubItems.Add("")

                    itmX.SubItems(9).Text = ""
                    itmX.SubItems.Add("")

                    itmX.SubItems(10).Text = myRS.Fields("SYSID").Value.ToString
                    itmX.SubItems.Add("")

                    'run routine to get min spend against supplier and set text against item
                    minSpend = GetSupplierMinSpend(myRS.Fields("SYSID").Value.ToString)

                    'check if total does not go below min spend
                    Select Case minSpend
                        ' A min spend of 0 means no limit. Otherwise the supplier's total
                        ' including VAT must exceed it: with a min spend of 100, a total of 120 is
                        ' Ok, while exactly 100 or 80 is Below Min Spend.
                        Case Is = 0
                            status = "No Limit"
                            itmX.BackColor = Color.Green
                        Case Is < myUnit
                            status = "Ok"
                            itmX.BackColor = Color.Green
                        Case Else
                            status = "Below Min Spend"
                            itmX.BackColor = Color.Red
                    End Select

                    itmX.SubItems(11).Text = status
                    itmX.SubItems.Add("")

                    'check if contact in single supplier is internal and has a 2 way relationship
                    If (myRS.Fields("CREATESO").Value = True) And (myRS.Fields("INTERNAL").Value = True) Then
                        itmX.SubItems(12).Text = "Y"
                        itmX.SubItems.Add("")
                    Else
                        itmX.SubItems(12).Text = "N"
                        itmX.SubItems.Add("")
                    End If

                    'checked is that conditional checkbox
                    If myQty = 0 Then
                        ' Suppliers listed only because of the internal flags have zero quantity
                        ' and start unchecked.
                        itmX.Checked = False
                    Else
                        itmX.Checked = True
                    End If

                    Me.lviewSummary.Items.Add(itmX)

                End If

                myRS.MoveNext()

            Loop

            ' qty becomes positive only after at least one row has been added, so Items(0) exists
            ' here. The grand totals of quantity, amount, VAT and total go on that first row only.
            If qty > 0 Then

                lviewSummary.Items(0).SubItems(6).Text = qty
                lviewSummary.Items(0).SubItems(7).Text = Format(myTot, "0.00")
                lviewSummary.Items(0).SubItems(8).Text = Format(newVat, "0.00")
                lviewSummary.Items(0).SubItems(9).Text = Format(xUnit, "0.00")

            End If

        End If

        ' This line is reached even when no records matched, so the recordset is closed on every
        ' path after Open. The non-numeric exit above happens before Open.
        myRS.Close()

    End Sub
#End Region

#Region "Windows Form Designer generated code"

    ''' <summary>
    ''' Filled by ShowSingleSummary, with one item per supplier in the subitem layout set there.
    ''' </summary>
    Friend WithEvents lviewSummary As System.Windows.Forms.ListView

#End Region 'Windows Form Designer generated code

End Class
