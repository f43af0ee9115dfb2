' Works out stock valuation figures for the stock valuation form and shows them in its grid.
' calcFinColumn adds a money column named after the chosen costing method and fills it in one of
' three ways: by made-in group, by order progress, or by location. It totals Type rows up into
' their parent rows and then rebinds GridValues to the parent table. It reads form state that
' rgType_SelectedIndexChanged sets, and it shares the form-level finColName, dtValues and
' pbFinCalc. Recordsets go through myDad.myConnection (ADO) and scalar lookups through
' myDad.myOleConnection (OleDb), so both must be open before any call.
Imports System.Data.OleDb
Imports ADODB

Partial Public Class frmStockVals
    Inherits DevExpress.XtraEditors.XtraForm


#Region "UserDefinedFunctions"

    ''' <summary>
    ''' Copies two columns of a grid view into the form-level dtValues table as Name/Amount pairs,
    ''' one table row per grid row handle 0 to RowCount-1. The same dtValues instance is returned
    ''' every time, so a later call empties and refills a table that an earlier caller may still
    ''' hold.
    ''' </summary>
    Public Function getGridValues(ByVal dataGrid As DevExpress.XtraGrid.Views.Grid.GridView, ByVal nameCol As Integer, ByVal valCol As Integer) As DataTable
        Dim i As Integer = 0
        Dim dgName As String
        Dim dcName As New DataColumn
        Dim dcVal As New DataColumn
        Dim drThisRow As DataRow

        ' The schema is rebuilt on each call, so columns left from an earlier shape of dtValues
        ' never survive into the result.
        dtValues.Columns.Clear()
        dtValues.Rows.Clear()
        dgName = dataGrid.Name
        dcName.DataType = System.Type.GetType("System.String")
        dcName.ColumnName = "Name"
        ' Amount is typed Double, so a value in valCol that cannot convert to a number fails when
        ' it is assigned to the row, not when the row is added.
        dcVal.DataType = System.Type.GetType("System.Double")
        dcVal.ColumnName = "Amount"
        dtValues.Columns.Add(dcName)
        dtValues.Columns.Add(dcVal)

        Dim drDGrownRow As DataRow
        ' GetDataRow takes a row handle; nameCol and valCol are ordinal positions in the
        ' underlying DataRow, not grid column indexes.
        For i = 0 To dataGrid.RowCount - 1
            'copy data from grid to table
            drThisRow = dtValues.NewRow()
            drDGrownRow = dataGrid.GetDataRow(i)
            drThisRow(0) = drDGrownRow(nameCol)
            drThisRow(1) = drDGrownRow(valCol)
            dtValues.Rows.Add(drThisRow)
        Next
        Return dtValues
    End Function

    ''' <summary>
    ''' Adds a column named after the costing method to the dataset's tables and fills it. With
    ''' chNoLocation checked it values Type rows grouped under madeIN. Otherwise it either rolls
    ''' Type values up through Location into Progress, or values Type rows and totals them per
    ''' Location. The sql argument is a FROM/WHERE fragment and is only used by the location-only
    ''' path. Each expensive step grows pbFinCalc's maximum before it steps the bar.
    ''' </summary>
    Public Sub calcFinColumn(ByVal calcType As Integer, ByVal sql As String, ByVal stockDatSet As DataSet, Optional ByVal indStockID As Integer = 0)
        Dim i As Integer = 0
        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim z As Integer = 0
        Dim p As Integer = 0
        Dim restart As Integer = 0
        Dim o As Integer = 0
        Dim suppID As Integer = 0
        Dim startAmount As Double = 0
        Dim blnFinished As Boolean = False
        Dim colName As String = "sCURRENT"
        Dim bfBase As String = ""
        Dim rowLocation As String = ""
        Dim rowProgress As String = ""
        Dim dcNewColumn As New DataColumn
        Dim dcFinCol As New DataColumn
        Dim dcFinColRate As New DataColumn
        Dim drNewRow As DataRow
        Dim drDataRow As DataRow
        Dim drLocRow As DataRow
        Dim objCommand As New OleDbCommand
        Dim rsFin As New Recordset
        Dim rsCurr As New Recordset
        Dim sqlQuery As String = ""
        Dim stockAmount As Double = 0
        Dim stockCost As Double = 0
        Dim typeDesc As String
        Dim stockType As String
        Dim nextType As Double = 0
        Dim availStock As Integer = 0
        Dim stockCostUsed As Double = 0
        Dim blnLeftInGroup As Boolean = False
        Dim stockShrinkage As Integer = 0
        Dim stockGrowth As Integer = 0
        Dim drDGrownRow As DataRow

        ' Set up once and reused by every scalar query in the method, so each query just swaps
        ' CommandText.
        rsCurr.ActiveConnection = myDad.myConnection
        objCommand.Connection = myDad.myOleConnection
        ' Any calcType outside -1 to 3 leaves finColName as it was from the previous call, and
        ' that earlier name is then used for the new columns.
        Select Case calcType
            Case -1, 0
                ' These labels are both the new column's name and the method string handed to
                ' getResult; the "Current (£)" text is compared literally further down, so
                ' renaming it changes which costing path runs. With no method chosen (-1),
                ' current cost is the default.
                finColName = "Current (£)"
            Case 1
                finColName = "Average (£)"
            Case 2
                finColName = "FIFO (£)"
            Case 3
                finColName = "FILO (£)"
        End Select

        ' The grid's existing columns are dropped before it is rebound, so columns from an earlier
        ' data source are not kept.
        Me.GridViewValues.Columns.Clear()  'clear current cols (added NoLocation columns)
        ' Both new columns share one name but go into different tables. If a target table already
        ' has a column with that name, for example after a second call on the same dataset with
        ' the same method, Columns.Add throws.
        dcFinCol.ColumnName = finColName
        dcFinColRate.ColumnName = finColName

        ' SUNALLOCATED replaces sCURRENT as the quantity column in this branch's SQL, so only
        ' unallocated stock is valued.
        If chNoLocation.Checked Then
            colName = "SUNALLOCATED"

            'Add new columns to data table...
            'Total Amount col
            stockDatSet.Tables("madeIN").Columns.Add(dcFinCol)
            stockDatSet.Tables("Type").Columns.Add(dcFinColRate)

            'loop round the data rows & insert calcs
            For z = 0 To stockDatSet.Tables("madeIN").Rows.Count - 1
                ' In this branch each Maximum increment is matched by one PerformStep at the end
                ' of the same loop pass, so the bar's position and maximum grow together.
                With pbFinCalc.Properties
                    .Maximum = .Maximum + 1
                End With
                drNewRow = stockDatSet.Tables("madeIN").Rows(z)
                typeDesc = drNewRow("SMADEIN")
                For y = 0 To stockDatSet.Tables("Type").Rows.Count - 1
                    With pbFinCalc.Properties
                        .Maximum = .Maximum + 1
                    End With
                    nextType = 0
                    drDataRow = stockDatSet.Tables("Type").Rows(y)
                    stockType = drDataRow("sTYPEDESC")
                    'only continue if the made in value of the type row matches this Grid row
                    If typeDesc = drDataRow("SMADEIN") Then
                        'Look through stocks for the current type
                        If typeDesc = "Bought In" Then
                            ' Bought-in stock is valued from order detail lines joined to range
                            ' stock levels. Stock type and location tables hang off outer joins,
                            ' so their filters are applied in the WHERE clause.
                            sqlQuery = "SELECT     s3ORDERDETAIL.sITEM, s3ORDERDETAIL.sRANGE, s3ORDERDETAIL.sQTY, s3STOCKRANGELEVELS.sALLOCATED, s3STOCKRANGELEVELS.sCURRENT, " & colName
                            sqlQuery = sqlQuery & " FROM         s3STOCKRANGELEVELS INNER JOIN"
                            sqlQuery = sqlQuery & " s3ORDERDETAIL ON s3STOCKRANGELEVELS.sSTOCKID = s3ORDERDETAIL.sITEM AND "
                            sqlQuery = sqlQuery & " s3STOCKRANGELEVELS.sRANGEID = s3ORDERDETAIL.sRANGE RIGHT OUTER JOIN"
                            sqlQuery = sqlQuery & " s3STOCKTYPES INNER JOIN"
                            sqlQuery = sqlQuery & " s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE ON "
                            sqlQuery = sqlQuery & " s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN"
                            sqlQuery = sqlQuery & " s3STOCKLOCATIONS INNER JOIN"
                            sqlQuery = sqlQuery & " s3STOCKLOCLEVEL ON s3STOCKLOCATIONS.SYSID = s3STOCKLOCLEVEL.sLOCATIONID ON s3STOCKDESCRIPTION.SYSID = s3STOCKLOCLEVEL.SYSID"
                            ' QuoteSql doubles any quote in the type description so it can sit
                            ' inside the literal. The sQTY > 0 condition also means the per-unit
                            ' loop below always runs at least once per record.
                            sqlQuery = sqlQuery & " WHERE STYPEDESC = '" & QuoteSql(stockType) & "' AND sMADEIN = 'False'  AND SITEM IS NOT NULL AND SRANGE IS NOT NULL AND sQTY > 0 AND " & colName & " > 0"
                            ' A keyset cursor is opened so MoveFirst and forward movement are both
                            ' allowed on the result.
                            rsFin.Open(sqlQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)
                            If Not rsFin.EOF Then
                                'Loop through values
                                'a While loop so it only calcs the actual amount in stock rather than whatever is there at the beginning
                                rsFin.MoveFirst()
                                While Not rsFin.EOF
                                    With pbFinCalc.Properties
                                        .Maximum = .Maximum + 1
                                    End With
                                    'Get the selected RECORD
                                    If finColName = "Current (£)" Then
                                        'Add current values together
                                        suppID = getDefaultSupplier(rsFin.Fields("sItEM").Value, rsFin.Fields("sRANGE").Value)
                                        ' Current cost is the mean of retail and commercial cost.
                                        ' For example, retail 10 and commercial 6 give 8, and with
                                        ' 5 unallocated units this record adds 40 to nextType.
                                        objCommand.CommandText = "SELECT (SRETAILCOST + SCOMMCOST)/2 FROM s3STOCKSUPPLIERS INNER JOIN s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID WHERE SSTOCKID = " & rsFin.Fields("sItEM").Value & " AND SRANGEID = " & rsFin.Fields("sRANGE").Value
                                        stockCost = s3GBCode.FixNullDbl(objCommand.ExecuteScalar())
                                        If stockCost > 0 Then
                                            nextType += stockCost * rsFin.Fields(colName).Value
                                        End If
                                    Else
                                        ' Other methods call getResult once per ordered unit, so
                                        ' an order line with sQTY 3 adds three separate getResult
                                        ' values rather than one value times three.
                                        For x = 1 To rsFin.Fields("sQTY").Value
                                            With pbFinCalc.Properties
                                                .Maximum = .Maximum + 1
                                            End With
                                            'get the cost based on the function passed in
                                            nextType += getResult(False, finColName, CInt(rsFin.Fields("sItEM").Value), CInt(rsFin.Fields("sRANGE").Value), "", "")
                                            ' Update repaints the bar at once, because this loop
                                            ' runs on the UI thread and the form would otherwise
                                            ' not redraw until the method ends.
                                            pbFinCalc.PerformStep()
                                            pbFinCalc.Update()
                                        Next
                                    End If
                                    pbFinCalc.PerformStep()
                                    pbFinCalc.Update()

                                    rsFin.MoveNext()
                                End While
                            End If
                            ' The recordset is closed whether or not it returned rows, because
                            ' rsFin is reopened for the next type and an ADO Recordset cannot be
                            ' opened while it is still open.
                            rsFin.Close()
                        Else
                            ' Made-in stock is valued in one aggregate query: quantity times SCOST
                            ' summed over matching colours with no base location. SUM gives NULL
                            ' when nothing matches, and that passes through FixNullDbl before it
                            ' is added.
                            sqlQuery = "SELECT SUM(" & colName & " * SCOST) AS TOTAMOUNT "
                            sqlQuery = sqlQuery & " FROM         s3STOCKCOLOURS INNER JOIN"
                            sqlQuery = sqlQuery & " s3STOCKLEVELS ON s3STOCKCOLOURS.sSTOCKID = s3STOCKLEVELS.sSTOCKID AND "
                            sqlQuery = sqlQuery & " s3STOCKCOLOURS.sCOLOURID = s3STOCKLEVELS.sCOLOURID LEFT OUTER JOIN"
                            sqlQuery = sqlQuery & " s3STOCKTYPES INNER JOIN"
                            sqlQuery = sqlQuery & " s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE ON "
                            sqlQuery = sqlQuery & " s3STOCKLEVELS.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN"
                            sqlQuery = sqlQuery & " s3STOCKLOCLEVEL INNER JOIN"
                            sqlQuery = sqlQuery & " s3STOCKLOCATIONS AS s3STOCKLOCATIONS ON s3STOCKLOCLEVEL.sLOCATIONID = s3STOCKLOCATIONS.SYSID ON "
                            sqlQuery = sqlQuery & " s3STOCKLEVELS.sSTOCKID = s3STOCKLOCLEVEL.sSTOCKID WHERE "
                            sqlQuery = sqlQuery & " BASE IS NULL AND s3STOCKDESCRIPTION.sSTOCKID IS NOT NULL AND STYPEDESC = '" & QuoteSql(stockType) & "'"
                            sqlQuery = sqlQuery & "  AND " & colName & " > 0 AND SCOST IS NOT NULL AND SCOST > 0 AND sMADEIN = 'True'"
                            objCommand.CommandText = sqlQuery
                            nextType += s3GBCode.FixNullDbl(objCommand.ExecuteScalar())
                        End If
                        ' Only Type rows whose made-in value matches the current madeIN row
                        ' receive a value here; the others keep whatever their new column already
                        ' held.
                        drDataRow(finColName) = nextType
                    Else
                        'don't want to use this row
                    End If
                    pbFinCalc.PerformStep()
                    pbFinCalc.Update()

                Next
                pbFinCalc.PerformStep()
                pbFinCalc.Update()

            Next
            ' The grid now shows the madeIN table, and its columns are regenerated from that
            ' table's schema.
            GridValues.DataSource = stockDatSet.Tables("madeIN")
        Else
            'Add new columns to data table...

            'Total Amount col
            stockDatSet.Tables("Location").Columns.Add(dcFinCol)
            'Type Avg Cost col
            stockDatSet.Tables("Type").Columns.Add(dcFinColRate)

            ' This is the order-progress path. It runs when rgType index 0 has enabled the type
            ' list and item 0 is unchecked, which is the state rgType_SelectedIndexChanged sets
            ' up.
            If clbcTypes.Enabled And clbcTypes.Items(0).CheckState <> CheckState.Checked Then
                dcNewColumn.ColumnName = finColName
                stockDatSet.Tables("Progress").Columns.Add(dcNewColumn)

                y = stockDatSet.Tables("Progress").Rows.Count 'will be number of rows we want to loop through also
                'loop through progress values
                For x = 0 To stockDatSet.Tables("Progress").Rows.Count - 1
                    With pbFinCalc.Properties
                        .Maximum = .Maximum + 1
                    End With
                    stockAmount = 0
                    drNewRow = stockDatSet.Tables("Progress").Rows(x)
                    ' Each Progress row is matched by its Order Progress text against both
                    ' Location and Type rows, so these strings must agree exactly across the three
                    ' tables.
                    typeDesc = drNewRow("Order Progress")
                    y = stockDatSet.Tables("Location").Rows.Count 'will be number of rows we want to loop through also
                    For i = 0 To stockDatSet.Tables("Location").Rows.Count - 1
                        With pbFinCalc.Properties
                            .Maximum = .Maximum + 1
                        End With
                        ' Reset per Location row, so each location total holds only its own types.
                        startAmount = 0 'so it doesn't add previous Location value to the next loops
                        drLocRow = stockDatSet.Tables("Location").Rows(i)
                        bfBase = drLocRow("Location")
                        rowProgress = drLocRow("Order Progress")

                        If rowProgress = typeDesc Then 'Only do if this Progress matches the current Prog row
                            y = stockDatSet.Tables("Type").Rows.Count 'will be number of rows we want to loop through also
                            For z = 0 To stockDatSet.Tables("Type").Rows.Count - 1
                                With pbFinCalc.Properties
                                    .Maximum = .Maximum + 1
                                End With
                                nextType = 0
                                drDataRow = stockDatSet.Tables("Type").Rows(z)
                                rowProgress = drDataRow("Order Progress")
                                rowLocation = drDataRow("Location")

                                'Therefore only continue if our Base for the stock row matches the Location for this Grid row
                                If rowLocation = bfBase And rowProgress = typeDesc Then
                                    'next row is a production type...
                                    stockType = drDataRow("Product Type")
                                    ' Only radio index 0 runs a valuation query here. Any other
                                    ' index leaves nextType at 0 for matching Type rows.
                                    If rgType.SelectedIndex = 0 Then
                                        'This is the Stock Location CostPrice amount per type of stock - stockCost
                                        'Base this count and value in the Calc Order
                                        sqlQuery = "SELECT s3ORDERDETAIL.sItEM, s3ORDERDETAIL.SRANGE,  SUM(s3ORDERDETAIL.SQTY) as SQTY "
                                        sqlQuery = sqlQuery & " FROM         s3STOCKLOCLEVEL INNER JOIN"
                                        sqlQuery = sqlQuery & " s3STOCKRANGECOSTING ON s3STOCKLOCLEVEL.sCOLOURID = s3STOCKRANGECOSTING.sRANGEID AND "
                                        sqlQuery = sqlQuery & " s3STOCKLOCLEVEL.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID INNER JOIN"
                                        sqlQuery = sqlQuery & " s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID INNER JOIN"
                                        sqlQuery = sqlQuery & " s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN"
                                        sqlQuery = sqlQuery & " s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN"
                                        sqlQuery = sqlQuery & " s3STOCKLOCATIONS ON s3STOCKLOCLEVEL.sLOCATIONID = s3STOCKLOCATIONS.SYSID INNER JOIN"
                                        sqlQuery = sqlQuery & " s3ORDERDETAIL ON s3STOCKLOCLEVEL.sSTOCKID = s3ORDERDETAIL.sITEM INNER JOIN"
                                        sqlQuery = sqlQuery & " s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN"
                                        sqlQuery = sqlQuery & " s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID INNER JOIN"
                                        sqlQuery = sqlQuery & " agSTOCKVALSETUP ON s3ORDERPROGRESS.SYSID = agSTOCKVALSETUP.iPROGID INNER JOIN"
                                        sqlQuery = sqlQuery & " agSTOCKVALCAT ON agSTOCKVALSETUP.iVALTYPE = agSTOCKVALCAT.sysStockValID INNER JOIN"
                                        sqlQuery = sqlQuery & " s3STOCKRANGELEVELS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKRANGELEVELS.sSTOCKID AND "
                                        sqlQuery = sqlQuery & " s3STOCKRANGECOSTING.sRANGEID = s3STOCKRANGELEVELS.sRANGEID"
                                        ' Order quantities are summed per item and range for
                                        ' orders at this progress stage, at this base and of this
                                        ' stock type, and only for ranges that still have current
                                        ' stock.
                                        sqlQuery = sqlQuery & " WHERE STITLE = '" & QuoteSql(typeDesc) & "' AND BASE = '" & QuoteSql(bfBase) & "' AND STYPEDESC = '" & QuoteSql(stockType) & "' AND SCURRENT > 0 GROUP BY SITEM, SRANGE"
                                        rsFin.Open(sqlQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)
                                        If Not rsFin.EOF Then
                                            'Loop through values
                                            'a While loop so it only calcs the actual amount in stock rather than whatever is there at the beginning
                                            rsFin.MoveFirst()
                                            While Not rsFin.EOF
                                                With pbFinCalc.Properties
                                                    .Maximum = .Maximum + 1
                                                End With
                                                'Get the selected RECORD
                                                If finColName = "Current (£)" Then
                                                    'Current per individual stock amount based on type (but centrally available)
                                                    suppID = getDefaultSupplier(rsFin.Fields("sItEM").Value, rsFin.Fields("sRANGE").Value)
                                                    ' colName is still sCURRENT on this path, so
                                                    ' availStock is the range's current stock level. The
                                                    ' Current method multiplies cost by that level, not
                                                    ' by the summed order quantity.
                                                    objCommand.CommandText = "SELECT " & colName & " FROM s3STOCKRANGELEVELS WHERE SSTOCKID = " & rsFin.Fields("sItEM").Value & " AND SRANGEID = " & rsFin.Fields("sRANGE").Value
                                                    availStock = s3GBCode.FixNullInt(objCommand.ExecuteScalar())

                                                    suppID = getDefaultSupplier(rsFin.Fields("sItEM").Value, rsFin.Fields("sRANGE").Value)
                                                    objCommand.CommandText = "SELECT (SRETAILCOST + SCOMMCOST)/2 FROM s3STOCKSUPPLIERS INNER JOIN s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID WHERE SSTOCKID = " & rsFin.Fields("sItEM").Value & " AND SRANGEID = " & rsFin.Fields("sRANGE").Value
                                                    stockCost = s3GBCode.FixNullDbl(objCommand.ExecuteScalar())
                                                    'stockCost for this order will be stockcost amount based on type
                                                    If stockCost > 0 Then
                                                        ' For example, a mean cost of 8 and 12 units in
                                                        ' stock add 96, whatever quantity the orders hold.
                                                        nextType += stockCost * availStock
                                                    End If
                                                Else
                                                    objCommand.CommandText = "SELECT " & colName & " FROM s3STOCKRANGELEVELS WHERE SSTOCKID = " & rsFin.Fields("sItEM").Value & " AND SRANGEID = " & rsFin.Fields("sRANGE").Value
                                                    availStock = s3GBCode.FixNullInt(objCommand.ExecuteScalar())
                                                    ' Other methods value the summed order quantity at
                                                    ' one getResult price, and only when the range still
                                                    ' has stock. For example, a getResult of 4 and SQTY
                                                    ' 5 add 20.
                                                    If availStock > 0 Then
                                                        nextType += getResult(False, finColName, CInt(rsFin.Fields("sItEM").Value), CInt(rsFin.Fields("sRANGE").Value), "", "") * s3GBCode.FixNullInt(rsFin.Fields("sQTY").Value)
                                                    End If
                                                End If
                                                pbFinCalc.PerformStep()
                                                pbFinCalc.Update()
                                                rsFin.MoveNext()
                                            End While
                                        End If
                                        rsFin.Close()
                                    Else
                                        ' No query is built or run on this path, so matching Type
                                        ' rows are recorded as 0.
                                        sqlQuery = "SELECT "
                                    End If

                                    ' Values roll up in three levels: each Type row gets its own
                                    ' value, and startAmount gathers them into the Location row's
                                    ' total.
                                    drDataRow(finColName) = nextType

                                    startAmount += nextType

                                Else
                                    'don't want to use this row
                                End If
                                pbFinCalc.PerformStep()
                                pbFinCalc.Update()
                            Next
                            ' For example, two matching types worth 100 and 50 give this location
                            ' 150. If another location at the same stage holds 30, the Progress
                            ' row receives 180.
                            drLocRow(finColName) = startAmount
                            stockAmount += startAmount
                        Else
                            'don't want to use this row
                        End If
                        pbFinCalc.PerformStep()
                        pbFinCalc.Update()
                    Next
                    drNewRow(finColName) = stockAmount
                Next
                ' The grid shows the Progress table, so only the rolled-up stage totals are
                ' displayed.
                GridValues.DataSource = stockDatSet.Tables("Progress")
            Else
                'Do a straight forward remaining stock calc for stock remaining...
                'loop through loc values

                For i = 0 To stockDatSet.Tables("Location").Rows.Count - 1
                    With pbFinCalc.Properties
                        .Maximum = .Maximum + 1
                    End With
                    ' In this path every Location row is processed, with no progress filter, and
                    ' its total is rebuilt from zero.
                    startAmount = 0
                    drNewRow = stockDatSet.Tables("Location").Rows(i)
                    bfBase = drNewRow("Location")
                    y = stockDatSet.Tables("Type").Rows.Count
                    For z = 0 To stockDatSet.Tables("Type").Rows.Count - 1
                        With pbFinCalc.Properties
                            .Maximum = .Maximum + 1
                        End With
                        nextType = 0
                        drDataRow = stockDatSet.Tables("Type").Rows(z)
                        rowLocation = drDataRow("Location")
                        'only continue if our Base for the stock row matches the Location for this Grid row
                        If rowLocation = bfBase Then
                            stockType = drDataRow("Product Type")
                            'Look through stocks for the current type
                            If rgType.SelectedIndex = 1 Then
                                ' The No Location row values stock with no base from SCURRENT.
                                ' Named bases value only the quantity held at that base,
                                ' sNOATLOCATION. Both conditions are placed directly after the sql
                                ' argument, so the caller's fragment must end ready for a
                                ' condition to follow.
                                If rowLocation = "No Location" Then
                                    sqlQuery = "SELECT SUM(SCURRENT * SCOST) AS TOTAMOUNT " & sql & " BASE IS NULL AND s3STOCKDESCRIPTION.sSTOCKID IS NOT NULL AND STYPEDESC = '" & QuoteSql(stockType) & "' AND SCURRENT > 0 AND SCOST IS NOT NULL AND SCOST > 0"
                                Else
                                    sqlQuery = "SELECT SUM(sNOATLOCATION * SCOST) AS TOTAMOUNT " & sql & " BASE = '" & QuoteSql(bfBase) & "' AND s3STOCKDESCRIPTION.sSTOCKID IS NOT NULL AND STYPEDESC = '" & QuoteSql(stockType) & "' AND sNOATLOCATION > 0 AND SCOST IS NOT NULL AND SCOST > 0"
                                End If
                                objCommand.CommandText = sqlQuery
                                nextType += s3GBCode.FixNullDbl(objCommand.ExecuteScalar())
                            Else
                                ' Here " AND BASE" is appended after the sql argument, so on this
                                ' path the fragment must already end with a complete condition.
                                sqlQuery = "SELECT s3STOCKRANGECOSTING.sSTOCKID, s3STOCKRANGECOSTING.SRANGEID  " & sql & " AND BASE = '" & QuoteSql(bfBase) & "' AND STYPEDESC = '" & QuoteSql(stockType) & "'"
                                rsFin.Open(sqlQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)
                                If Not rsFin.EOF Then
                                    'Loop through values
                                    rsFin.MoveFirst()
                                    While Not rsFin.EOF
                                        'Add current values together
                                        With pbFinCalc.Properties
                                            .Maximum = .Maximum + 1
                                        End With
                                        ' getResult is called once per stock and range row
                                        ' returned, with no quantity factor, unlike the made-in
                                        ' and progress paths.
                                        nextType += getResult(False, finColName, CInt(rsFin.Fields("sSTOCKID").Value), CInt(rsFin.Fields("SRANGEID").Value), "", "")
                                        pbFinCalc.PerformStep()
                                        pbFinCalc.Update()
                                        rsFin.MoveNext()
                                    End While
                                End If
                                rsFin.Close()
                            End If
                            ' Each Type row keeps its own value, and startAmount adds them all
                            ' into the location total written below.
                            drDataRow(finColName) = nextType
                            startAmount += nextType
                        End If
                        pbFinCalc.PerformStep()
                        pbFinCalc.Update()
                    Next
                    'startAmount is calced per location instead of being global
                    drNewRow(finColName) = startAmount
                    pbFinCalc.PerformStep()
                    pbFinCalc.Update()
                Next
                ' The grid shows the Location table, whose new column holds the per-location
                ' totals.
                GridValues.DataSource = stockDatSet.Tables("Location")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the supplier flagged as default for a stock item. A rangeID of 0 or less drops the
    ''' range filter, so any range's default can match. ExecuteScalar returns only the first row's
    ''' SSUPPID if several match, and the result passes through FixNullInt when none match. IDs are
    ''' concatenated as integers, so they need no quoting.
    ''' </summary>
    Public Function getDefaultSupplier(ByVal stockID As Integer, Optional ByVal rangeID As Integer = 0) As Integer
        Dim objCommand As New OleDbCommand

        objCommand.Connection = myDad.myOleConnection
        objCommand.CommandText = "SELECT SSUPPID FROM S3STOCKSUPPS WHERE SSTOCKID = " & stockID & " AND SDEFAULT = 'TRUE'"
        If rangeID > 0 Then
            objCommand.CommandText = objCommand.CommandText & " AND SRANGEID = " & rangeID
        End If
        Return s3GBCode.FixNullInt(objCommand.ExecuteScalar())

    End Function

    ''' <summary>
    ''' Doubles every single quote, so "Men's" becomes "Men''s". Callers still wrap the result in
    ''' quotes themselves, and the function only prepares values placed inside string literals.
    ''' </summary>
    Private Function QuoteSql(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
#End Region


    ''' <summary>
    ''' Sets up the controls that calcFinColumn checks. Index 0 enables the method choice, defaults
    ''' it to index 1, and leaves list item 0 unchecked, which selects the order-progress path. Any
    ''' other index checks item 0 and disables the list and method choice, which selects the
    ''' location-only path at method index 0. The index 0 branch uses Items(1), so the list needs at
    ''' least two entries even though only Count &gt; 0 is tested.
    ''' </summary>
    Private Sub rgType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgType.SelectedIndexChanged
        If clbcTypes.Items.Count > 0 Then
            If rgType.SelectedIndex = 0 Then
                rgValMethod.Enabled = True
                rgValMethod.SelectedIndex = 1
                clbcTypes.Enabled = True
                clbcTypes.Items(0).CheckState = CheckState.Unchecked
                clbcTypes.Items(1).CheckState = CheckState.Checked
            Else
                clbcTypes.Items(0).CheckState = CheckState.Checked
                rgValMethod.Enabled = False
                rgValMethod.SelectedIndex = 0
                clbcTypes.Enabled = False
            End If
        Else
            'Do Nothing...
        End If
    End Sub

    ''' <summary>
    ''' Gives every cell the same light blue background and black text, whatever the row or value.
    ''' </summary>
    Private Sub GridViewValues_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewValues.RowCellStyle
        e.Appearance.BackColor = System.Drawing.Color.LightBlue
        e.Appearance.ForeColor = System.Drawing.Color.Black
    End Sub

End Class
