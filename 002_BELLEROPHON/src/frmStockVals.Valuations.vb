' Builds stock valuation grids and charts for the form. getValuations either hands one stock to
' IndStockValuation or builds a multi-level DataSet from buildSQL's text for calcFinColumn to
' value. IndStockValuation lists each colour or range of that stock with its value and a reason
' when the value is zero. The master-detail handlers then read the focused row of each level into
' orderProg and stockLoc, hide the key columns and redraw the chart for that level. checkSelected
' decides from the first checked type entry whether order-progress levels are in play.
Imports DevExpress.XtraGauges.Core
Imports DevExpress.XtraGauges.Win
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Columns
Imports Bellerophon.frmBellerophon
Imports DevExpress.XtraCharts

Partial Public Class frmStockVals
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Values one stock, one row per colour (made-in stock) or per range (bought-in stock), and
    ''' binds the resulting three-column table (name, value, Info) straight to GridValues.
    ''' </summary>
    Sub IndStockValuation(ByVal stockID As Integer)
        Dim dt, dt_madeIN As DataTable
        dt = New DataTable
        dt_madeIN = New DataTable
        Dim strSQL As String = ""
        Dim firstDef As String = ""
        Dim secondDef As String = ""
        Dim thirdDef As String = ""
        Dim result As String = ""
        Dim alphaResult As String = ""
        Dim i As Integer = 0
        Dim total As Double = 0.0
        Dim headerOne As String = ""
        Dim headerTwo As String = ""
        Dim flagMadeIn As Boolean
        Dim cmd As New OleDbCommand
        Dim row As DataRow
        Dim newRow As DataRow
        cmd.Connection = myDad.myOleConnection

        ' The grid is unbound and its columns cleared so it rebuilds from the new table, whose
        ' first two column names change between COLOUR/RANGE and the chosen valuation heading.
        GridValues.DataSource = ""
        GridViewValues.Columns.Clear()
        flagMadeIn = isMadeIn(stockID)
        ' Made-in stock is always valued at current cost, whatever method is selected in
        ' rgValMethod.
        If flagMadeIn Then
            result = "Current (£)"
        Else
            ' The index order must follow the radio items. With no method chosen, current cost
            ' is the default.
            Select Case rgValMethod.SelectedIndex
                Case -1, 0 : result = "Current (£)"
                Case 1 : result = "Average (£)"
                Case 2 : result = "FIFO (£)"
                Case 3 : result = "FILO (£)"
            End Select
        End If
        ' firstDef is the key column read from each fetched row, secondDef and thirdDef the table
        ' and name column for the display-name lookup. For example, made-in stock reads cNAME from
        ' S3COLOURS.
        If flagMadeIn Then
            'If material
            strSQL = "SELECT s3STOCKCOLOURS.SYSID, s3STOCKCOLOURS.sCOLOURID " & _
                "FROM s3STOCKLEVELS INNER JOIN s3STOCKCOLOURS " & _
                "ON s3STOCKLEVELS.sCOLOURID = s3STOCKCOLOURS.SYSID " & _
                "WHERE s3STOCKLEVELS.SSTOCKID = " & stockID
            firstDef = "SYSID"
            secondDef = "S3COLOURS"
            thirdDef = "cNAME"
            headerOne = "COLOUR"
        Else
            strSQL = "SELECT * FROM S3STOCKRANGELEVELS " & _
                "WHERE SSTOCKID = " & stockID
            firstDef = "sRANGEID"
            secondDef = "S3RANGES"
            thirdDef = "rRANGENAME"
            headerOne = "RANGE"
        End If

        headerTwo = result
        Dim cH1, cH2, cH3 As DataColumn
        cH1 = New DataColumn(headerOne)
        cH2 = New DataColumn(headerTwo)
        cH3 = New DataColumn("Info")

        cH1.Caption = headerOne
        cH2.Caption = headerTwo
        cH3.Caption = "Info"

        dt.Columns.Clear()
        dt.Rows.Clear()
        dt.Clear()

        ' The first two columns are added by name and the Info column by object. Rows below are
        ' filled by those same names and by cH3.
        dt.Columns.Add(headerOne)
        dt.Columns.Add(headerTwo)
        dt.Columns.Add(cH3)

        dt.Columns(0).Namespace = headerOne
        dt.Columns(1).Namespace = headerTwo
        dt.Columns(2).Namespace = "Info"

        Dim da As OleDbDataAdapter = New OleDbDataAdapter(strSQL, myDad.myOleConnection)
        da.Fill(dt_madeIN)
        For i = 0 To dt_madeIN.Rows.Count - 1
            row = dt_madeIN.Rows(i)
            ' Each pass switches firstDef to SCOLOURID after the value is calculated, so it is
            ' switched back here so getResult gets the stock-colour row's SYSID. For ranges,
            ' firstDef holds sRANGEID and neither swap applies.
            If firstDef = "SCOLOURID" Then firstDef = "SYSID"
            total = getResult(flagMadeIn, result, stockID, CInt(row.Item(firstDef)), "", "FROM S3STOCKLEVELS WHERE")
            newRow = dt.NewRow()
            ' From here on the colour ID is used, both for the name lookup in S3COLOURS and for
            ' the cost query on S3STOCKCOLOURS. The level query keeps the stock-colour row's SYSID.
            If firstDef = "SYSID" Then firstDef = "SCOLOURID"
            ' Fetches the display name, e.g. for a range the rRANGENAME column of S3RANGES where
            ' SYSID equals the row's sRANGEID.
            alphaResult = s3GBCode.GetText(thirdDef, secondDef, "SYSID = " & row.Item(firstDef), myDad)
            newRow.Item(headerOne) = alphaResult
            newRow.Item(headerTwo) = total
            ' A zero value gets an explanation in Info. A non-empty errorLog wins. Otherwise the
            ' level and then the cost are queried, and the first one found to be zero is reported.
            If total = 0.0 Then
                If errorLog <> "" Then
                    newRow.Item(cH3) = errorLog
                Else
                    ' Here the level query matches SCOLOURID against the stock-colour row's SYSID,
                    ' while the cost query uses the colour ID held in firstDef.
                    If flagMadeIn Then
                        'if it is colours...
                        cmd.CommandText = "SELECT SCURRENT FROM S3STOCKLEVELS WHERE SSTOCKID = " & stockID & _
                            " AND SCOLOURID = " & row.Item("SYSID")
                        If cmd.ExecuteScalar = 0 Then
                            newRow.Item(cH3) = "Current level zero."
                        Else
                            cmd.CommandText = "SELECT SCOST FROM S3STOCKCOLOURS WHERE SSTOCKID = " & stockID & _
                            " AND SCOLOURID = " & row.Item(firstDef)
                            If cmd.ExecuteScalar = 0 Then
                                newRow.Item(cH3) = "Current cost price zero."
                            End If
                        End If
                    Else
                        'sRANGEID
                        cmd.CommandText = "SELECT SCURRENT FROM S3STOCKRANGELEVELS WHERE SSTOCKID = " & stockID & _
                            " AND SRANGEID = " & row.Item(firstDef)
                        ' A null level from the query is treated as zero by FixNullInt, so a range
                        ' with no level row is reported as "Current level zero."
                        If s3GBCode.FixNullInt(cmd.ExecuteScalar) = 0 Then
                            newRow.Item(cH3) = "Current level zero."
                        Else
                            ' The supplier cost checked is the mean of retail and commercial cost
                            ' for the range's default supplier. For example, retail 4.00 and
                            ' commercial 6.00 give 5.00, so no message is added.
                            cmd.CommandText = "SELECT (SRETAILCOST + SCOMMCOST)/2 " & _
                                "FROM s3STOCKSUPPLIERS INNER JOIN s3STOCKRANGECOSTING " & _
                                "ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID " & _
                                "WHERE SSTOCKID = " & stockID & _
                            " AND SRANGEID = " & row.Item(firstDef) & _
                            " AND SSUPPLIERID = " & getDefaultSupplier(stockID, row.Item(firstDef))

                            If s3GBCode.FixNullDbl(cmd.ExecuteScalar) = 0 Then
                                newRow.Item(cH3) = "Supplier cost price zero."
                            End If
                        End If

                    End If
                End If
            End If

            dt.Rows.Add(newRow)
        Next
        GridValues.DataSource = dt
        ' Collapses the first panel of SplitContainerControl2 so the single-stock grid takes the
        ' whole space.
        SplitContainerControl2.Panel1.Visible = False
        SplitContainerControl2.SplitterPosition = 0
    End Sub

    ''' <summary>
    ''' With a positive stockID only that stock is valued. The default 0 values all stock grouped by
    ''' the options chosen on the form.
    ''' </summary>
    Sub getValuations(Optional ByVal stockID As Integer = 0)
        Dim sqlAddendum_Level1 As String = ""
        Dim sqlAddendum_Level2 As String = ""
        Dim sqlAddendum_Level3 As String = ""
        Dim ds As New DataSet
        Dim sql As String = ""
        If stockID > 0 Then
            'calc only for this stockID
            IndStockValuation(stockID)
        Else
            ' sql holds the FROM/WHERE part shared by every level query, and each SELECT below
            ' prepends its own grouping columns to it.
            sql = buildSQL(0)
            ' Two levels are built, Made In/Bought In and then product type. The CASE expression
            ' is repeated in GROUP BY so both tables share the same key text for the relation.
            If chNoLocation.Checked = True Then
                sqlAddendum_Level1 = "SELECT  " & _
                          "CASE WHEN s3STOCKDESCRIPTION.sMADEIN='False' " & _
                           "THEN 'Bought In' " & _
                           "ELSE 'Made In' " & _
                       "END AS SMADEIN " & sql & " GROUP BY CASE WHEN s3STOCKDESCRIPTION.sMADEIN='False' " & _
                           "THEN 'Bought In' ELSE 'Made In' END ORDER BY SMADEIN"

                sqlAddendum_Level2 = "SELECT  " & _
                         "CASE WHEN s3STOCKDESCRIPTION.sMADEIN='False' " & _
                          "THEN 'Bought In' " & _
                          "ELSE 'Made In' " & _
                      "END AS SMADEIN, sTYPEDESC " & sql & " GROUP BY CASE WHEN s3STOCKDESCRIPTION.sMADEIN='False' " & _
                          "THEN 'Bought In' ELSE 'Made In' END, sTYPEDESC ORDER BY SMADEIN, STYPEDESC"

                Dim madeIN_Ad As New OleDbDataAdapter(sqlAddendum_Level1, myDad.myOleConnection)
                Dim Type_Ad As New OleDbDataAdapter(sqlAddendum_Level2, myDad.myOleConnection)
                madeIN_Ad.Fill(ds, "madeIN")
                Type_Ad.Fill(ds, "Type")
                Dim pcMadeIN As DataColumn = ds.Tables("madeIN").Columns("sMADEIN")
                Dim cHilder As DataColumn = ds.Tables("Type").Columns("sMADEIN")
                ' The relation needs unique parent keys, which the GROUP BY on the made-in label
                ' provides, with one parent row per label.
                ds.Relations.Add("MadeInType", pcMadeIN, cHilder)
                If ds.Tables("madeIN").Rows.Count > 0 Then
                    calcFinColumn(rgValMethod.SelectedIndex, sql, ds, 0)
                Else
                    s3GBCode.cMsgBoxOK("OK", "No matches found...", "No matches", False, True)
                End If
            Else
                ' Location mode appends its conditions directly after the built sql text. A null
                ' BASE is shown as 'No Location'.
                If rgType.SelectedIndex = 1 Then
                    'by Location
                    sqlAddendum_Level1 = "SELECT ISNULL(s3STOCKLOCATIONS.BASE, 'No Location') AS Location " & sql & " s3STOCKDESCRIPTION.sSTOCKID IS NOT NULL AND STYPEDESC IS NOT NULL GROUP BY BASE ORDER BY BASE"
                    sqlAddendum_Level2 = "SELECT ISNULL(s3STOCKLOCATIONS.BASE, 'No Location') AS Location, " & _
                        " sTYPEDESC as [Product Type] " & _
                        sql & " s3STOCKDESCRIPTION.sSTOCKID IS NOT NULL AND STYPEDESC IS NOT NULL GROUP BY BASE, sTYPEDESC ORDER BY BASE, sTYPEDESC"
                    Dim Location_Ad As New OleDbDataAdapter(sqlAddendum_Level1, myDad.myOleConnection)
                    Dim Type_Ad As New OleDbDataAdapter(sqlAddendum_Level2, myDad.myOleConnection)
                    Location_Ad.Fill(ds, "Location")
                    Type_Ad.Fill(ds, "Type")

                    Dim pcLOCATION As DataColumn = ds.Tables("Location").Columns("Location")
                    Dim cHilder As DataColumn = ds.Tables("Type").Columns("Location")

                    ds.Relations.Add("LocationType", pcLOCATION, cHilder)
                    If ds.Tables("Location").Rows.Count > 0 Then
                        pbFinCalc.Visible = True
                        ' The progress bar maximum is the total row count across all levels, e.g.
                        ' 3 locations and 10 type rows give 13 with step 1.
                        pbFinCalc.Properties.Maximum = ds.Tables("Location").Rows.Count + ds.Tables("Type").Rows.Count
                        pbFinCalc.Properties.Minimum = 0
                        pbFinCalc.Position = pbFinCalc.Properties.Minimum
                        pbFinCalc.Properties.Step = 1
                        calcFinColumn(rgValMethod.SelectedIndex, sql, ds, 0)
                    Else
                        s3GBCode.cMsgBoxOK("OK", "No matches found...", "No matches", False, True)
                    End If
                Else
                    ' With statuses in use, three levels are built, order progress, location and
                    ' product type.
                    If checkSelected(clbcTypes) <> "Ignore" Then
                        sqlAddendum_Level1 = "SELECT agSTOCKVALCAT.sTitle as [Order Progress] " & _
                            sql & " GROUP BY agSTOCKVALCAT.sTitle ORDER BY STITLE"
                        ' ProgLocation joins title and base into one key, because a location
                        ' repeats under every progress title. The Location-to-Type relation uses
                        ' it so each type row hangs under the right title and location pair.
                        sqlAddendum_Level2 = "SELECT agSTOCKVALCAT.sTitle +  Base as ProgLocation, " & _
                            "sTitle as [Order Progress], " & _
                                         "Base as Location " & _
                                         sql & " GROUP BY BASE, agSTOCKVALCAT.sTitle ORDER BY STITLE, BASE"
                        sqlAddendum_Level3 = "SELECT agSTOCKVALCAT.sTitle +  Base as ProgLocation, " & _
                            "sTitle as [Order Progress], " & _
                                         "Base as Location, " & _
                                         "sTypeDesc as [Product Type] " & _
                                         sql & " GROUP BY BASE, STYPEDESC, sTitle ORDER BY STITLE, BASE, STYPEDESC"
                        Dim progress_Ad As New OleDbDataAdapter(sqlAddendum_Level1, myDad.myOleConnection)
                        Dim Location_Ad As New OleDbDataAdapter(sqlAddendum_Level2, myDad.myOleConnection)
                        Dim Type_Ad As New OleDbDataAdapter(sqlAddendum_Level3, myDad.myOleConnection)
                        progress_Ad.Fill(ds, "Progress")
                        Location_Ad.Fill(ds, "Location")
                        Type_Ad.Fill(ds, "Type")

                        Dim pcPROGRESS As DataColumn = ds.Tables("Progress").Columns("Order Progress")
                        Dim cHilderLOCATION As DataColumn = ds.Tables("Location").Columns("Order Progress")
                        Dim cHilder_LocForProgress As DataColumn = ds.Tables("Location").Columns("ProgLocation")
                        Dim cHilder_TypeForProgress As DataColumn = ds.Tables("Type").Columns("ProgLocation")

                        ds.Relations.Add("ProgressLocation", pcPROGRESS, cHilderLOCATION)
                        ds.Relations.Add("LocationType", cHilder_LocForProgress, cHilder_TypeForProgress)
                        If ds.Tables("Progress").Rows.Count > 0 Then
                            pbFinCalc.Visible = True
                            pbFinCalc.Properties.Maximum = ds.Tables("Location").Rows.Count + ds.Tables("Progress").Rows.Count + ds.Tables("Type").Rows.Count
                            pbFinCalc.Properties.Minimum = 0
                            pbFinCalc.Position = pbFinCalc.Properties.Minimum
                            pbFinCalc.Properties.Step = 1
                            calcFinColumn(rgValMethod.SelectedIndex, sql, ds, 0)
                        Else
                            s3GBCode.cMsgBoxOK("OK", "No matches found...", "No matches", False, True)
                        End If
                    ElseIf checkSelected(clbcTypes) = "Ignore" Then
                        sqlAddendum_Level2 = "SELECT Base as Location " & sql & " GROUP BY BASE ORDER BY BASE"

                        sqlAddendum_Level3 = "SELECT Base as Location, sTypeDesc as [Product Type] " & _
                                     sql & " GROUP BY BASE, STYPEDESC ORDER BY BASE, STYPEDESC"

                        Dim Location_Ad As New OleDbDataAdapter(sqlAddendum_Level2, myDad.myOleConnection)
                        Dim Type_Ad As New OleDbDataAdapter(sqlAddendum_Level3, myDad.myOleConnection)
                        Location_Ad.Fill(ds, "Location")
                        Type_Ad.Fill(ds, "Type")

                        Dim pcPROGRESS As DataColumn = ds.Tables("Location").Columns("Location")
                        Dim cHilderLOCATION As DataColumn = ds.Tables("Type").Columns("Location")
                        ds.Relations.Add("LocationType", pcPROGRESS, cHilderLOCATION)
                        If ds.Tables("Location").Rows.Count > 0 Then
                            pbFinCalc.Visible = True
                            pbFinCalc.Properties.Maximum = ds.Tables("Location").Rows.Count + ds.Tables("Type").Rows.Count
                            pbFinCalc.Properties.Minimum = 0
                            pbFinCalc.Position = pbFinCalc.Properties.Minimum
                            pbFinCalc.Properties.Step = 1
                            calcFinColumn(rgValMethod.SelectedIndex, sql, ds, 0)
                        Else
                            s3GBCode.cMsgBoxOK("OK", "No matches found...", "No matches", False, True)
                        End If
                    End If
                End If
                ' After any of the location-based layouts the chart starts from the top grid's
                ' first two columns.
                drawChart(getGridValues(GridViewValues, 0, 1), "Order Progress")
            End If
            ' grdViewTemp keeps the top-level view so the collapse handler can read its focused
            ' row.
            grdViewTemp = Me.GridViewValues
        End If

    End Sub

    ''' <summary>
    ''' Only the first checked item is examined, because every branch returns on the first pass. For
    ''' example, checking "Ignore Status" first gives "Ignore" regardless of later items. With
    ''' nothing checked the function returns Nothing, which VB compares as an empty string, so
    ''' callers testing &lt;&gt; "Ignore" treat it as not ignored.
    ''' </summary>
    Function checkSelected(ByVal menu As DevExpress.XtraEditors.CheckedListBoxControl) As String
        Dim counter As Integer = 0
        Dim checkItems As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection = menu.CheckedItems
        For counter = 0 To checkItems.Count - 1
            If checkItems.Item(counter) = "Ignore Status" Or checkItems.Item(counter) = "Ignore Locations" Then
                Return "Ignore"
            ElseIf checkItems.Item(counter) = "* (All Types)" Or checkItems.Item(counter) = "* (All Locations)" Then
                Return "All"
            Else
                Return "Specific"
            End If
        Next
    End Function

    ''' <summary>
    ''' Attached to each location-level detail view when it is created. On collapse it redraws the
    ''' chart from the level above. Index 2 is Location in the progress layout, after ProgLocation
    ''' and Order Progress.
    ''' </summary>
    Private Sub grdViewLoc_MasterRowCollapsing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.MasterRowCanExpandEventArgs)
        If checkSelected(clbcTypes) <> "Ignore" And clbcTypes.Enabled = True Then
            drawChart(getGridValues(grdViewLoc, 2, 3), "Stock Location")
        Else
            drawChart(getGridValues(GridViewValues, 0, 1), "Stock Location")
        End If

    End Sub

    ''' <summary>
    ''' Clicking a valid row expands it, so its detail level and chart appear without using the
    ''' expand button.
    ''' </summary>
    Private Sub GridViewValues_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewValues.Click
        If GridViewValues.FocusedRowHandle > -1 And GridViewValues.RowCount > 0 Then
            GridViewValues.ExpandMasterRow(GridViewValues.FocusedRowHandle)
        End If
    End Sub

    ''' <summary>
    ''' On collapse the chart returns to the top level. orderProg and stockLoc are reset from the
    ''' top row so later chart and detail work uses the right selection.
    ''' </summary>
    Private Sub GridViewValues_MasterRowCollapsing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.MasterRowCanExpandEventArgs) Handles GridViewValues.MasterRowCollapsing
        If Not chNoLocation.Checked Then
            Dim dataRow As DataRow
            If checkSelected(clbcTypes) <> "Ignore" And clbcTypes.Enabled = True Then
                dataRow = grdViewTemp.GetDataRow(grdViewTemp.FocusedRowHandle)
                orderProg = dataRow.Item(0)
                drawChart(getGridValues(grdViewTemp, 0, 1), "Order Progress")
            Else
                orderProg = ""
                ' grdViewTemp was set to GridViewValues in getValuations, so this reads the same
                ' top-level view.
                dataRow = grdViewTemp.GetDataRow(GridViewValues.FocusedRowHandle)
                stockLoc = dataRow.Item(0)
                drawChart(getGridValues(GridViewValues, 0, 1), "Stock Location")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Detail views are created per expansion, so column hiding, the focused-row read and handler
    ''' wiring are done here each time a top row opens.
    ''' </summary>
    Private Sub GridViewValues_MasterRowExpanded(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomMasterRowEventArgs) Handles GridViewValues.MasterRowExpanded
        If chNoLocation.Checked Then
            Exit Sub
        End If
        grdViewLoc = sender.GetDetailView(e.RowHandle, 0)
        grdViewLoc.OptionsView.ShowIndicator = False
        Dim dataRow As DataRow
        ' In progress mode this level is the Location table (ProgLocation, Order Progress,
        ' Location). Items 1 and 2 give the title and base, and the chart uses Location. Otherwise
        ' this level is the Type table, where item 0 is the location.
        If checkSelected(clbcTypes) <> "Ignore" And clbcTypes.Enabled = True Then
            grdViewLoc.Columns.Item("ProgLocation").Visible = False
            grdViewLoc.Columns.Item("Order Progress").Visible = False
            dataRow = grdViewLoc.GetDataRow(grdViewLoc.FocusedRowHandle)
            orderProg = dataRow.Item(1)
            stockLoc = dataRow.Item(2)
            drawChart(getGridValues(grdViewLoc, 2, 3), "Stock Location")
        Else
            dataRow = grdViewLoc.GetDataRow(grdViewLoc.FocusedRowHandle)
            stockLoc = dataRow.Item(0)
            grdViewLoc.Columns.Item("Location").Visible = False
            drawChart(getGridValues(grdViewLoc, 1, 2), "Product Type")
        End If
        ' The nested handlers attach to this newly created detail view so deeper expansion,
        ' collapse and cell styling work on it.
        AddHandler grdViewLoc.MasterRowExpanded, AddressOf grdViewLoc_MasterRowExpanded
        AddHandler grdViewLoc.MasterRowCollapsing, AddressOf grdViewLoc_MasterRowCollapsing
        AddHandler grdViewLoc.RowCellStyle, AddressOf grdViewLoc_RowCellStyle
    End Sub

    ''' <summary>
    ''' Handles expansion of a location row into its product-type rows. In progress mode the three
    ''' key columns are hidden and Product Type sits at index 3, so the chart uses columns 3 and 4.
    ''' </summary>
    Private Sub grdViewLoc_MasterRowExpanded(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomMasterRowEventArgs)
        grdViewProd = sender.GetDetailView(e.RowHandle, 0)
        grdViewProd.OptionsView.ShowIndicator = False
        Dim dataRow As DataRow

        If checkSelected(clbcTypes) <> "Ignore" Then
            grdViewProd.Columns.Item("ProgLocation").Visible = False
            grdViewProd.Columns.Item("Order Progress").Visible = False
            grdViewProd.Columns.Item("Location").Visible = False
            dataRow = grdViewProd.GetDataRow(grdViewProd.FocusedRowHandle)
            orderProg = dataRow.Item(1)
            stockLoc = dataRow.Item(2)

            drawChart(getGridValues(grdViewProd, 3, 4), "Stock Type")
        Else
            grdViewProd.Columns.Item("Location").Visible = False
            drawChart(getGridValues(grdViewProd, 2, 3), "Stock Type")
        End If
        AddHandler grdViewProd.RowCellStyle, AddressOf grdViewProd_RowCellStyle
    End Sub

    ''' <summary>
    ''' Reads the stock's made-in flag. A null or missing value is passed through FixNullBool, so
    ''' callers always get a Boolean.
    ''' </summary>
    Function isMadeIn(ByVal stockid As Integer) As Boolean
        Dim cmd As New OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = "SELECT SMADEIN FROM S3STOCKDESCRIPTION WHERE SSTOCKID = " & stockid
        Return s3GBCode.FixNullBool(cmd.ExecuteScalar)
    End Function
End Class
