' Computes the money value of stock for one stock item and range, and draws tabular results as a
' single-series chart. getResult reads the stock level from the database, taking the sUNALLOCATED
' or sCURRENT column depending on chNoLocation. For bought-in stock it values that level at
' current supplier cost, or by walking purchase-order lines, newest first or oldest first. For
' made-in stock it multiplies a summed level by a colour cost. drawChart builds the series and
' title from the form's list selection and fields, then keeps the table and title in dtTempTable
' and chartTit. getMaxRange returns the largest value in a table's second column.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.native

Partial Public Class frmStockVals
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Settings Menu and Printing Procedures"

    ''' <summary>
    ''' bMadeIn picks the branch, and calcType must match its label text exactly. Within the
    ''' bought-in branch, any label other than "Current (£)" goes through the purchase-order path.
    ''' rangeID is compared with SRANGEID for bought-in stock and with SCOLOURID for made-in stock.
    ''' Location and SQL are read only in the made-in current case. Any case that finds nothing
    ''' returns 0.
    ''' </summary>
    Public Function getResult(ByVal bMadeIn As Boolean, ByVal calcType As String, ByVal stockID As Integer, Optional ByVal rangeID As Integer = 0, Optional ByVal Location As String = "", Optional ByVal SQL As String = "") As Double
        Dim totValsResult As Double = 0
        Dim deliveryLine As Integer = 0
        Dim poNumber As Integer = 0
        Dim quantResult As Integer = 0
        Dim nextPrice As String = ""
        Dim foundAveragePrice As Boolean = False
        Dim foundStockItem As Integer = 0
        Dim valueTot As Integer = 0
        Dim quantResultSec As Integer = 0
        Dim valueTotSec As Double = 0
        Dim totQuantCountSec As Integer = 0
        Dim stockQuant As Integer = 0
        Dim storePriceOne As Double = 0
        Dim supplCostID As Integer = 0, currentSupplier As Integer, defaultCost As Double
        Dim currCost As String = ""
        Dim primeStatement As String = ""
        Dim OleSQLCmd As New OleDb.OleDbCommand           'Command to execute statement.
        Dim rsTemp As New ADODB.Recordset, rsTemp2 As New ADODB.Recordset
        Dim orderedQuant As Long = 0
        Dim currDeliv As String = "sCURRENT"
        Dim dtPOs As New DataTable("POs")
        Dim accountedFor As Integer = 0
        ' Both the ADODB recordsets and the OleDb command work through connections held on myDad,
        ' so they must already be open.
        rsTemp.ActiveConnection = myDad.myConnection
        rsTemp2.ActiveConnection = myDad.myConnection
        OleSQLCmd.Connection = myDad.myOleConnection

        'Check if locations are not needed
        If chNoLocation.Checked Then currDeliv = "sUNALLOCATED" Else currDeliv = "sCURRENT"

        'If stock is bought in, calculate Historic Average, FIFO or Current values
        If Not bMadeIn Then
            ' Current value is level × unit cost, where unit cost is the mean of retail and
            ' commercial cost divided by pack size. Retail 12, commercial 8 and pack 4 give
            ' (20/2)/4 = 2.5; with 10 in stock the result is 25.
            If calcType = "Current (£)" Then
                'Get current level
                OleSQLCmd.CommandText() = "SELECT " & currDeliv & " FROM s3STOCKRANGELEVELS WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID
                stockQuant = s3GBCode.FixNullInt(OleSQLCmd.ExecuteScalar)

                'If stock is in then get cost of Product from Supplier.
                If stockQuant > 0 Then
                    ' When no default supplier is found (zero or less), the result stays 0.
                    currentSupplier = getDefaultSupplier(stockID, rangeID)
                    If currentSupplier > 0 Then
                        OleSQLCmd.CommandText() = "SELECT ((SRETAILCOST + SCOMMCOST)/2)/SPACKSIZE FROM s3STOCKSUPPLIERS INNER JOIN s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID & " AND SSUPPLIERID = " & currentSupplier
                        defaultCost = s3GBCode.FixNullDbl(OleSQLCmd.ExecuteScalar)

                        ' A missing or non-positive cost gives a value of 0 rather than a negative
                        ' figure.
                        If defaultCost > 0 Then
                            totValsResult = defaultCost * stockQuant

                        Else
                            totValsResult = 0
                        End If
                    End If
                End If
            Else
                'Clear Variables
                quantResultSec = 0
                storePriceOne = 0
                quantResult = 0
                valueTot = 0
                valueTotSec = 0
                stockQuant = 0
                foundAveragePrice = False

                'Get level
                OleSQLCmd.CommandText() = "SELECT " & currDeliv & " FROM s3STOCKRANGELEVELS WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID
                stockQuant = s3GBCode.FixNullInt(OleSQLCmd.ExecuteScalar)
                ' quantResult counts the units still to be valued and is reduced as purchase-order
                ' lines are consumed below.
                quantResult = stockQuant

                'If ordered proceed
                poNumber = 1
                ' poNumber starts at 1, so the first TOP subquery covers only the single newest
                ' line.
                If quantResult > 0 Then
                    ' Total units ever ordered for this item and range, as quantity × pack size
                    ' across every matching line.
                    OleSQLCmd.CommandText() = "SELECT SUM(PQTY*SPACKSIZE)"
                    OleSQLCmd.CommandText() = OleSQLCmd.CommandText & " FROM         s3POLINE INNER JOIN"
                    OleSQLCmd.CommandText() = OleSQLCmd.CommandText & " s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID INNER JOIN"
                    OleSQLCmd.CommandText() = OleSQLCmd.CommandText & " s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID

                    'sum up p.O quants until is bigger than or equal to stock level
                    orderedQuant = s3GBCode.FixNullInt(OleSQLCmd.ExecuteScalar)
                    ' When fewer units were ordered than are in stock, accountedFor holds the
                    ' shortfall (stock 100, ordered 80 gives 20). The row source is then every
                    ' line, and the TOP loop is skipped because accountedFor is non-zero. With no
                    ' orders at all the function returns 0 at once.
                    If orderedQuant < stockQuant Then
                        accountedFor = stockQuant - s3GBCode.FixNullInt(OleSQLCmd.ExecuteScalar)
                        errorLog = "Stock Item: " & s3GBCode.GetText("SOURCODE", "S3STOCKDESCRIPTION", "SSTOCKID = " & stockID, myDad) & " Range: " & s3GBCode.GetText("RRANGENAME", "S3RANGES", "SYSID = " & rangeID, myDad)
                        'Custom Errormessage
                        If orderedQuant > 0 Then
                            errorLog = "Number unaccounted for: " & accountedFor
                        Else
                            errorLog = " NO PURCHASE ORDER HISTORY. "
                            Return 0
                        End If

                        'If the outstanding number is included in the last delivery
                        '(brought stock is greater than or equal to required quantity)
                        primeStatement = "SELECT  pQTY, pVALUE, pPONO, SPACKSIZE "
                        ' This statement has no TOP limit, so every line for the item and range is
                        ' valued.
                        primeStatement &= " FROM         s3POLINE INNER JOIN"
                        primeStatement &= " s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID INNER JOIN"
                        primeStatement &= " s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID & " ORDER BY PPONO DESC"

                    Else

                        'Ignore outstanding number and start one before the last delivery.
                        primeStatement = "SELECT sum(pQTY * SPACKSIZE) as Quant"
                        ' Ordered units cover the stock, so accountedFor stays 0. The sum starts
                        ' from the newest poNumber lines only.
                        primeStatement &= " FROM         s3POLINE INNER JOIN"
                        primeStatement &= " s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID INNER JOIN"
                        primeStatement &= " s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID & " AND "
                        primeStatement &= " s3POLINE.SYSID IN (SELECT TOP(" & poNumber & ") s3POLINE.SYSID FROM s3POLINE INNER JOIN s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID & " ORDER BY PPONO DESC )"

                    End If

                    'Firstly check if last P.O number is enough
                    If accountedFor = 0 Then
                        ' The TOP count grows by one each pass until the summed units reach the
                        ' stock level. With stock 30 and newest lines of 20 and 15 units, pass one
                        ' gives 20 and pass two gives 35, stopping with poNumber = 2.
                        rsTemp.Open(primeStatement)
                        If Not rsTemp.EOF Then
                            rsTemp.MoveFirst()
                            quantResultSec = s3GBCode.FixNullInt(rsTemp.Fields("Quant").Value)
                        End If

                        'Get the latest Quant
                        Do Until quantResultSec >= stockQuant
                            ' Reset before each query so an empty result reads as 0, not the
                            ' previous sum.
                            quantResultSec = 0
                            rsTemp.Close()
                            poNumber += 1

                            'Get increasing amount of PO's
                            primeStatement = "SELECT sum(pQTY * SPACKSIZE)  as Quant"
                            primeStatement &= " FROM         s3POLINE INNER JOIN"
                            primeStatement &= " s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID INNER JOIN"
                            primeStatement &= " s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID & " AND "
                            primeStatement &= " s3POLINE.SYSID IN (SELECT TOP(" & poNumber & ") s3POLINE.SYSID FROM s3POLINE INNER JOIN s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID & " ORDER BY PPONO DESC )"

                            'loop back to get greater quant
                            rsTemp.Open(primeStatement)
                            If Not rsTemp.EOF Then
                                rsTemp.MoveFirst()
                                quantResultSec = s3GBCode.FixNullInt(rsTemp.Fields("Quant").Value)
                            End If
                        Loop
                        rsTemp.Close()

                        'Execute when quantity is found.
                        primeStatement = "SELECT pQTY, pVALUE, pPONO, SPACKSIZE "
                        ' Once poNumber is known, the same newest lines are fetched individually
                        ' for per-line valuation.
                        primeStatement &= " FROM         s3POLINE INNER JOIN"
                        primeStatement &= " s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID INNER JOIN"
                        primeStatement &= " s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID & " AND "
                        primeStatement &= " s3POLINE.SYSID IN (SELECT TOP(" & poNumber & ") s3POLINE.SYSID FROM s3POLINE INNER JOIN s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID & " ORDER BY PPONO DESC )"
                    End If


                    dtPOs.Clear()
                    ' The lines are loaded into a DataTable so the DataView can sort them by PO
                    ' number without another query.
                    Dim da As New OleDb.OleDbDataAdapter(primeStatement, myDad.myOleConnection)
                    da.Fill(dtPOs)
                    Dim dv As New DataView(dtPOs)

                    'If average get avergage price until the Stock level for range sUNALLOCATED matched order quant.
                    If calcType = "Average (£)" Then
                        'Sort by Descending Order
                        dv.Sort = "pPONO DESC"
                        ' Every fetched row adds its unit price, pVALUE / (pQTY × SPACKSIZE), to
                        ' valueTotSec, whichever inner branch runs. The result is therefore the
                        ' mean unit price over all rows times the stock level. Unit prices 2 and 4
                        ' with 30 in stock give (6/2) × 30 = 90.
                        For deliveryLine = 0 To dtPOs.Rows.Count() - 1
                            'Get each row of data and store
                            Dim drLookr As DataRowView = dv.Item(deliveryLine)
                            If valueTot + (FixNullInt(drLookr.Item("pQTY") * FixNullInt(drLookr.Item("SPACKSIZE")))) < stockQuant Then
                                valueTot = valueTot + (FixNullInt(drLookr.Item("pQTY") * FixNullInt(drLookr.Item("SPACKSIZE"))))
                                valueTotSec = valueTotSec + (FixNullDbl(drLookr.Item("pVALUE")) / (FixNullInt(drLookr.Item("pQTY")) * FixNullInt(drLookr.Item("SPACKSIZE"))))
                                quantResult = quantResult - (FixNullInt(drLookr.Item("pQTY")) * FixNullInt(drLookr.Item("SPACKSIZE")))
                            Else
                                If valueTot + (FixNullInt(drLookr.Item("pQTY") * FixNullInt(drLookr.Item("SPACKSIZE")))) = stockQuant Then
                                    valueTot = valueTot + (FixNullInt(drLookr.Item("pQTY") * FixNullInt(drLookr.Item("SPACKSIZE"))))
                                    valueTotSec = valueTotSec + FixNullDbl(drLookr.Item("pVALUE") / (FixNullInt(drLookr.Item("pQTY")) * FixNullInt(drLookr.Item("SPACKSIZE"))))
                                    quantResult = 0
                                Else
                                    ' An overshooting line counts only the stock level toward
                                    ' valueTot, and quantResult drops to zero.
                                    valueTot = valueTot + stockQuant
                                    valueTotSec = valueTotSec + (FixNullDbl(drLookr.Item("pVALUE")) / (FixNullInt(drLookr.Item("pQTY")) * FixNullInt(drLookr.Item("SPACKSIZE"))))
                                    quantResult = 0
                                End If
                            End If
                        Next
                        totValsResult = (valueTotSec / dtPOs.Rows.Count()) * (stockQuant)
                        foundAveragePrice = True
                    Else
                        'Sort by Descending Order
                        If calcType = "FIFO (£)" Then
                            ' "FIFO (£)" walks newest PO numbers first; any other label walks
                            ' oldest first.
                            dv.Sort = "pPONO DESC"
                        Else
                            dv.Sort = "pPONO"
                        End If
                        ' Whole line values are added while cumulative units stay below stock. A
                        ' line that overshoots adds only its unit price × the remaining units.
                        ' With stock 30 and lines of 20 units worth 40 then 15 units worth 45, the
                        ' sum is 40 + (45/15) × 10 = 70.
                        For deliveryLine = 0 To dtPOs.Rows.Count() - 1
                            Dim drLookr As DataRowView = dv.Item(deliveryLine)
                            If valueTot + (FixNullInt(drLookr.Item("pQTY") * FixNullInt(drLookr.Item("SPACKSIZE")))) < stockQuant Then
                                valueTot = valueTot + (FixNullInt(drLookr.Item("pQTY") * FixNullInt(drLookr.Item("SPACKSIZE"))))
                                valueTotSec = valueTotSec + FixNullDbl(drLookr.Item("pVALUE"))
                                quantResult = quantResult - (FixNullInt(drLookr.Item("pQTY") * FixNullInt(drLookr.Item("SPACKSIZE"))))
                            Else
                                If valueTot + (FixNullInt(drLookr.Item("pQTY") * FixNullInt(drLookr.Item("SPACKSIZE")))) = stockQuant Then
                                    valueTot = valueTot + (FixNullInt(drLookr.Item("pQTY") * FixNullInt(drLookr.Item("SPACKSIZE"))))
                                    valueTotSec = valueTotSec + FixNullDbl(drLookr.Item("pVALUE"))
                                    quantResult = 0
                                Else
                                    valueTot = valueTot + stockQuant
                                    ' quantResult still holds the units left before this line, so
                                    ' only that part of the line is charged.
                                    valueTotSec = valueTotSec + (FixNullInt(drLookr.Item("pVALUE")) / (FixNullInt(drLookr.Item("pQTY")) * FixNullInt(drLookr.Item("SPACKSIZE")))) * (quantResult)
                                    quantResult = 0
                                End If
                            End If
                            'If quantResult is zero then all stock accounted for so replace valueTotSec!!!
                            If quantResult <= 0 Then
                                totValsResult = valueTotSec
                                foundAveragePrice = True
                                GoTo leaveLoop
                            Else
                                'When quantResult > 0 and it is the last loop then use default price to make up the shortfall
                                If quantResult > 0 And deliveryLine = (dtPOs.Rows.Count() - 1) Then
                                    drLookr = dv.Item(0)
                                    valueTot = valueTot + accountedFor
                                    valueTotSec = valueTotSec + (accountedFor * (FixNullDbl(drLookr.Item("pVALUE")) / FixNullInt(drLookr.Item("pQTY") * FixNullInt(drLookr.Item("SPACKSIZE")))))
                                    quantResult = 0
                                End If
                            End If
                        Next
' Both the early jump and a normal loop end arrive here, and both return valueTotSec.
leaveLoop:
                        totValsResult = valueTotSec
                    End If
                End If
            End If
        Else
            'If results are based on the current price
            '*******STOCK VALUE CURRENT 1
            If calcType = "Current (£)" Then
                'If Stock search non empty
                If Not (txtStockSearch.Text = "") Then
                    ' With search text present, SQL must end so that a condition can follow
                    ' directly. Otherwise the conditions are joined to SQL with AND.
                    OleSQLCmd.CommandText() = "SELECT SUM(" & currDeliv & ") AS SCURRENT " & SQL & " SSTOCKID = " & stockID & " AND SCOLOURID = " & rangeID
                    'Do location selection
                Else
                    ' "No Location" selects rows whose BASE is null. Any other location is passed
                    ' as a positional OleDb parameter.
                    If Location = "No Location" Then
                        OleSQLCmd.CommandText() = "SELECT SUM(" & currDeliv & ") AS SCURRENT " & SQL & " AND SSTOCKID = " & stockID & " AND SCOLOURID = " & rangeID & " AND BASE IS NULL"
                    Else
                        OleSQLCmd.CommandText() = "SELECT SUM(" & currDeliv & ") AS SCURRENT " & SQL & " AND SSTOCKID = " & stockID & " AND SCOLOURID = " & rangeID & " AND BASE = ?"
                        OleSQLCmd.Parameters.AddWithValue("BASE", Location)
                    End If
                End If
                stockQuant = FixNullInt(OleSQLCmd.ExecuteScalar)
                ' Parameters are cleared so the BASE value is not carried into the cost query.
                OleSQLCmd.Parameters.Clear()
                OleSQLCmd.CommandText() = "SELECT SCOST FROM S3STOCKCOLOURS WHERE SSTOCKID = 72717959 AND SYSID = (SELECT SCOLOURID FROM S3STOCKLEVELS WHERE SSTOCKID = 72717959 AND SCOLOURID = " & rangeID & ")"
                defaultCost = FixNullDbl(OleSQLCmd.ExecuteScalar)
                ' A non-positive or missing cost leaves the result at 0.
                If defaultCost > 0 Then
                    totValsResult = (defaultCost * stockQuant)
                End If
            End If
        End If

        Return totValsResult
    End Function

#End Region

    ''' <summary>
    ''' Replaces whatever the chart shows with one series built from dtTbl. Column 0 supplies the
    ''' point labels and column 1 the values. The view type follows lbCharType, and any unrecognised
    ''' selection draws a bar chart.
    ''' </summary>
    Public Sub drawChart(ByVal dtTbl As DataTable, ByVal chartTitle As String)
        'Draw a bar chart based on the data passed to this class

        SplitContainerControl2.Panel1.Visible = True
        ' Shows the chart panel and sets the splitter to half the control's displayed height.
        SplitContainerControl2.SplitterPosition = SplitContainerControl2.DisplayRectangle.Height / 2
        Dim lCurrCharType As String = lbCharType.SelectedItem
        Dim chrttit As New ChartTitle
        Dim ser As New Series()
        Dim serBar, serLine, serArea, serPoint, serDefault As Series
        Select Case lCurrCharType
            Case "Bar"
                serBar = New Series(chartTitle, ViewType.Bar)
                ser = serBar
            Case "Line"
                serLine = New Series(chartTitle, ViewType.Line)
                ser = serLine
            Case "Area"
                serArea = New Series(chartTitle, ViewType.Area)
                ser = serArea
            Case "Point"
                serPoint = New Series(chartTitle, ViewType.Point)
                ser = serPoint
            Case Else
                serDefault = New Series(chartTitle, ViewType.Bar)
                ser = serDefault
        End Select
        ' Clearing series and titles first keeps only the current series and title on the chart.
        resChart.Series.Clear()
        resChart.Titles.Clear()
        Dim cnt As Integer = 0

        ser.Name = chartTitle
        chrttit.Visible = True
        ' The title text for known chart names also reads the form fields orderProg and stockLoc.
        ' They are mentioned only when orderProg is non-empty, while stockLoc is always shown for
        ' "Stock Type".
        Select Case chartTitle
            Case "Order Progress"
                chrttit.Text = "Graph of Order Progresses"
            Case "Stock Location"
                If Not orderProg = "" Then
                    chrttit.Text = "Graph of Stock Locations with Order Progress " & orderProg
                Else
                    chrttit.Text = "Graph of Stock Locations"
                End If
            Case "Stock Type"
                If Not orderProg = "" Then
                    chrttit.Text = "Graph of Product Types in " & stockLoc & " with Order Progress " & orderProg
                Else
                    chrttit.Text = "Graph of Product Types in " & stockLoc
                End If
            Case Else
                chrttit.Text = chartTitle
        End Select
        resChart.Titles.Add(chrttit)

        ' CDbl throws on a DBNull or non-numeric value in column 1, so that column must hold
        ' numbers.
        For cnt = 0 To dtTbl.Rows.Count() - 1

            'Get each row of data and store
            Dim drLook As DataRow = dtTbl.Rows(cnt)

            'Add values and titles as parameters to the constructor
            ser.Points.Add(New SeriesPoint(drLook(0).ToString, New Double() {CDbl(drLook(1))}))
        Next
        resChart.Series.Add(ser)

        ' Keeps the table and title that were drawn in the form fields dtTempTable and chartTit.
        dtTempTable = dtTbl
        chartTit = chartTitle

    End Sub

    ''' <summary>
    ''' Scans column 1 after converting each value with CInt, so fractional values are rounded. The
    ''' first row seeds the running values, so all-negative data still gives the true largest value.
    ''' An empty table returns 0.
    ''' </summary>
    Public Function getMaxRange(ByRef dtVal As DataTable) As Double
        'find the maximum range for the table 
        Dim minVal As Integer = 0, maxVal As Integer = 0, curVal As Integer = 0
        For cnt = 0 To dtVal.Rows.Count() - 1

            'Get each row of data and store
            Dim drLook As DataRow = dtVal.Rows(cnt)
            curVal = CInt(drLook(1))
            If cnt = 0 Then
                minVal = CInt(drLook(1))
                maxVal = CInt(drLook(1))
            End If
            ' The minimum is tracked here, but only the maximum is returned.
            If curVal > maxVal Then
                maxVal = curVal
            Else
                If curVal < minVal Then
                    minVal = curVal
                End If
            End If
        Next
        Return maxVal
    End Function

End Class
