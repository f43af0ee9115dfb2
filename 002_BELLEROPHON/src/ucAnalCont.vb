' Builds and shows a per-division intake analysis grid from column settings in agIntakeAnalysis2.
' displayAnalysis saves the report type, periods and dates in fields. It creates one table column
' per configuration row, plus optional last-year and percentage-difference columns, then passes
' the table to insertValues. insertValues fills the division's stored SQL template with group and
' date values, runs it, copies result columns into table columns by position, binds the grid and
' calls setSummary to total the summed columns into the text boxes. Cell colours and column
' positions are read per column from the same configuration table, keyed by the divID field.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Public Class ucAnalCont
    ''' <summary>
    ''' Parent form whose OLE DB connection (myOleConnection) and ADO connection (myConnection)
    ''' every query in this control uses.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon
    ''' <summary>
    ''' totalFin, totalFinLY, totalStat and totalStatLY are reset and recomputed by setSummary each
    ''' time the grid is filled.
    ''' </summary>
    Public totalFin As Integer
    Public totalFinLY As Integer
    Public totalStat As Integer
    Public totalStatLY As Integer
    ''' <summary>
    ''' Form whose LabelControl4 displayAnalysis fills with the current and last-year date ranges.
    ''' </summary>
    Public myAnalForm As frmIntakeAnalysis
    ''' <summary>
    ''' Set from outside this control. When False, the last-year SQL placeholders receive the
    ''' current dates, and hideColumns hides the LY and DIFF(%) columns.
    ''' </summary>
    Public hasLY As Boolean
    Dim startDate, endDate, startDateLY, endDateLY As Date
    Dim startPeriod As Integer
    Dim endPeriod As Integer
    ''' <summary>
    ''' Read by getColor, getFieldPos, hasLYField and hasDiffField. displayAnalysis has a parameter
    ''' with the same name, so only getColor fills this field, from divisionName, when it is still
    ''' zero.
    ''' </summary>
    Dim divID As Integer
    Dim finYear, finYearLY, currFinYear, divisionName, repType As String
    Dim grandTotal As Integer = 0
    Dim fieldTotal As Integer = 0
    ''' <summary>
    ''' Table column index of the totals and statistical columns. Each configuration row overwrites
    ''' these values, so after the loop they reflect the last row read.
    ''' </summary>
    Dim totColID As Integer = -1
    Dim unitColID As Integer = -1
    Dim colSet As Boolean = False
    ''' <summary>
    ''' Stores in currFinYear the pYear of the accounting period containing the current server date.
    ''' If no period matches, ExecuteScalar returns Nothing.
    ''' </summary>
    Sub getYear()
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = "select pYear from agaccountperiods where getDate() between pperiodStart and pPeriodEnd"
        currFinYear = cmd.ExecuteScalar
    End Sub
    'This Function used to get date from periods in source table.
    'If start = true then return the start of the period, else return the end of the period

    Public Function getDate(ByVal period As Integer, ByVal start As Boolean, ByVal finYear As String, Optional ByVal bPeriodLY As Boolean = False) As Date
        ' The period and finYear arguments are used only when bPeriodLY is True. When it is False,
        ' the cached startDate or endDate is returned one year earlier.
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        If bPeriodLY = False Then
            If start = True Then
                getDate = startDate.AddYears(-1)
            Else
                getDate = endDate.AddYears(-1)
            End If
        Else
            ' Looks up the requested period of the given year. If no row exists, the current time
            ' is returned in place of a period boundary.
            Dim sSQL As String = "SELECT pPERIODSTART, pPERIODEND FROM agACCOUNTPERIODS WHERE PYEAR = '" & Replace(FixNull(finYear), "'", "''") & "' AND PPERIODNO = " & FixNullInt(period)
            rs.Open(sSQL)
            If Not rs.EOF Then
                rs.MoveFirst()
                If start = True Then
                    getDate = rs.Fields("pPERIODSTART").Value
                Else
                    getDate = rs.Fields("pPERIODEND").Value
                End If
                rs.Close()
            Else
                getDate = System.DateTime.Now
                rs.Close()
            End If
        End If
    End Function
    Sub displayAnalysis(ByVal reportType As String, ByVal divID As Integer, ByVal fromDate As Date, ByVal toDate As Date, _
    ByVal sPeriod As Integer, ByVal ePeriod As Integer, ByVal fYear As String, ByVal fromDateLY As Date, ByVal toDateLY As Date)
        ' Entry point. It must run after myDad and myAnalForm are set, because it uses both
        ' connections and writes to the analysis form.
        Dim myPeriods As String = ""
        Dim cmd As New OleDb.OleDbCommand
        Dim cmd2 As OleDb.OleDbCommand
        Dim datacolumn As System.Data.DataColumn
        Dim myRows As New System.Collections.ArrayList
        cmd.Connection = myDad.myOleConnection
        Dim myTable As New DataTable("Values")
        Dim count2 As Integer = 0
        Dim count As Integer = 0
        Dim i As String = ""
        Dim errMsg As String = ""
        Dim containsLY As Boolean = False

        startPeriod = sPeriod
        endPeriod = ePeriod
        finYear = fYear
        repType = reportType
        startDate = fromDate
        endDate = toDate
        ' Derives the previous financial year text. For an "N/N+1" value the first four characters
        ' minus one are joined to those characters, giving "N-1/N". A four-character value just
        ' has one subtracted.
        If finYear.Length > 4 Then
            finYearLY = CInt(Mid(finYear, 1, 4)) - 1 & "/" & Mid(finYear, 1, 4)
        Else
            finYearLY = CInt(finYear) - 1
        End If
        startDateLY = fromDateLY
        endDateLY = toDateLY
        myAnalForm.LabelControl4.Text = "Dates: " & startDate & " to " & endDate & Environment.NewLine & "LY Dates: " & startDateLY & " to " & endDateLY
        divisionName = GetText("division", "s3staffdivisions", "sysid = " & divID, myDad)
        myTable.Clear()
        myTable.Columns.Clear()
        myTable.Rows.Clear()
        Dim recCustomer As New ADODB.Recordset
        recCustomer.ActiveConnection = myDad.myConnection
        startDate = fromDate
        endDate = toDate
        LabelControl1.Text = divisionName & " Division"
        ' Chooses the caption of the first, read-only label column. Any other division name leaves
        ' that caption empty.
        Select Case divisionName
            Case "COMMERCIAL"
                i = "Type"
            Case "MANUFACTURING"
                i = "Type"
            Case "RETAIL"
                i = "Outlet"
        End Select
        ' Wrapping iDivisionID in commas matches whole IDs only. For example, "2,15" becomes
        ' ",2,15," and matches "%,15,%" but not "%,1,%". FIELDORDER sets the column order, which
        ' must match the order of the columns the SQL template returns.
        Dim str As String = "Select * from agIntakeAnalysis2 Where ',' + iDivisionID + ',' like '%," & divID & ",%' order BY FIELDORDER"
        Dim cmdColumns As New OleDb.OleDbCommand(str, myDad.myOleConnection)
        Dim cmdValues As New OleDb.OleDbCommand(str, myDad.myOleConnection)
        Dim reader As OleDb.OleDbDataReader
        cmdColumns.CommandType = CommandType.Text
        reader = cmdColumns.ExecuteReader
        Try
            ' Column 0 holds the row label. Each configuration row then adds columns from index 1
            ' upward, so count always equals the index of the column just added.
            datacolumn = New System.Data.DataColumn
            datacolumn.ColumnName = i
            datacolumn.ReadOnly = True
            datacolumn.Unique = False
            'add only 1 column to myTable
            myTable.Columns.Add(datacolumn)
            'but add a column for everyline in the grid

            Do While reader.Read
                datacolumn = New System.Data.DataColumn
                datacolumn.ColumnName = reader("ColTitle")
                datacolumn.DataType = System.Type.GetType("System.String")
                datacolumn.ReadOnly = False
                datacolumn.Unique = False
                myTable.Columns.Add(datacolumn)
                count = count + 1
                If FixNullBool(reader.Item("totField")) Then
                    totColID = count
                Else
                    totColID = -1
                End If
                If FixNull(reader.Item("colType")) = "STATISTICAL" Then
                    unitColID = count
                Else
                    unitColID = -1
                End If


                ' A last-year column is numeric and sits directly after its current-year column.
                ' An optional DIFF(%) column follows it. setSummary and the DIFFERENCE calculation
                ' both depend on this adjacency.
                If FixNullBool(reader.Item("incLastYear")) = True Then
                    containsLY = True
                    datacolumn = New System.Data.DataColumn
                    datacolumn.ColumnName = reader.Item("ColTitle") & "LY"
                    datacolumn.DataType = System.Type.GetType("System.Double")
                    datacolumn.ReadOnly = False
                    datacolumn.Unique = False
                    myTable.Columns.Add(datacolumn)
                    count = count + 1

                    If FixNullBool(reader.Item("diffField")) = True Then
                        datacolumn = New System.Data.DataColumn
                        datacolumn.ColumnName = reader.Item("ColTitle") & "DIFF(%)"
                        datacolumn.DataType = System.Type.GetType("System.String")
                        datacolumn.ReadOnly = False
                        datacolumn.Unique = False
                        myTable.Columns.Add(datacolumn)
                        count = count + 1
                    End If
                End If
            Loop
            reader.Close()

            ' Fills and binds the table only after every column exists.
            insertValues(divisionName, myTable, count)
        Catch ex As Exception
            cMsgBoxOK("OK", ex.ToString, "Error populating table columns", True, True)
        Finally
            reader.Close()
        End Try
    End Sub
    Sub insertValues(ByVal divisionName As String, ByVal myValues As DataTable, ByVal colCount As Integer)
        Dim myRows As New System.Collections.ArrayList
        Dim cmd As New OleDb.OleDbCommand
        Dim groupFilter, sql, groupID, strGroups, strGroup() As String
        Dim numFilters As Integer
        cmd.Connection = myDad.myOleConnection
        Dim bColKeepWidth As Boolean = False
        Dim groupFilterDisplay = ""
        Dim groupCnt2 As Integer
        Dim recSQL As New ADODB.Recordset
        recSQL.ActiveConnection = myDad.myConnection

        Dim counter = 666
        Dim theID As String = ""
        Dim groupFilterValue As String = ""
        Dim groupName As String = ""
        Dim groupCounter As Integer = 0

        Dim recordset As ADODB.Recordset
        Dim cmdSQL As OleDb.OleDbCommand
        Dim runAdHocSQL As String

        recordset = New ADODB.Recordset
        cmdSQL = New OleDb.OleDbCommand
        cmdSQL.Connection = myDad.myOleConnection
        recordset.ActiveConnection = myDad.myConnection
        ' Reads the division's grouping. Only the first row is used. If no row exists, groupName
        ' stays empty, neither Case below runs, and 'GROUP' is later replaced with an empty
        ' string.
        recordset.Open("SELECT * FROM agREPORTDIVISIONGROUPINGS WHERE IDIVISIONID = " & GetID("SYSID", "s3STAFFDIVISIONS", "DIVISION = '" & Replace(divisionName, "'", "''") & "'", myDad))
        If Not recordset.EOF Then
            recordset.MoveFirst()
            groupName = recordset.Fields("groupid").Value
            groupFilterValue = recordset.Fields("groupfilter").Value
            strGroup = groupFilterValue.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
        End If
        Select Case groupName
            Case "Customer Type"
                ' Builds a quoted, comma-separated list of customer type codes from the SYSIDs in
                ' the filter. For example, "3,7" becomes "'<code of 3>', '<code of 7>'", with no
                ' separator after the last entry.
                For Each groupID In strGroup
                    groupCounter = groupCounter + 1
                    If groupID <> "" Then

                        If groupCounter < strGroup.Length Then
                            theID = theID & "'" & GetText("CODE", "s3customertypes", "SYSID = " & groupID, myDad) & "', "
                        ElseIf groupCounter = strGroup.Length Then
                            theID = theID & "'" & GetText("CODE", "s3customertypes", "SYSID = " & groupID, myDad) & "'"
                        End If
                    End If
                Next
            Case "Sales Outlet"
                groupCounter = 0
                ' Sales outlet filters are inserted into the SQL as written, without lookup or
                ' quoting.
                theID = groupFilterValue
        End Select
        recordset.Close()
        ' The SQL template is chosen by the grouping name, so each grouping type has its own
        ' query.
        cmdSQL.CommandText = "SELECT SQL FROM AGINTAKESQL WHERE ASSOCIATE = ?"
        cmdSQL.Parameters.AddWithValue("@associate", groupName)
        If repType = "Output" Then
            ' Output reports filter on the actual date instead of the order date. If no SQL row
            ' exists, ExecuteScalar returns Nothing, which becomes an empty string.
            runAdHocSQL = FixNull(cmdSQL.ExecuteScalar).Replace("s3ORDERS.ORDDATE", "s3ORDERINFO.sACTDATE")
        Else
            runAdHocSQL = FixNull(cmdSQL.ExecuteScalar)
        End If

        sql = runAdHocSQL
        ' Each placeholder includes its quotes, so 'START DATE' does not match inside 'START DATE
        ' LY'. The replacements can therefore run in any order. Start dates get midnight and end
        ' dates get 23:59:59, so the whole end day is included.
        sql = sql.Replace("'GROUP'", theID)
        sql = sql.Replace("'START DATE'", "'" & Format(startDate, "MM/dd/yyyy 00:00:00") & "'")
        sql = sql.Replace("'END DATE'", "'" & Format(endDate, "MM/dd/yyyy 23:59:59") & "'")
        If hasLY Then
            sql = sql.Replace("'START DATE LY'", "'" & Format(startDateLY, "MM/dd/yyyy 00:00:00") & "'")
            sql = sql.Replace("'END DATE LY'", "'" & Format(endDateLY, "MM/dd/yyyy 23:59:59") & "'")
        Else
            ' With no last-year data, the LY placeholders get the current range, and the LY
            ' columns are hidden afterwards.
            sql = sql.Replace("'START DATE LY'", "'" & Format(startDate, "MM/dd/yyyy 00:00:00") & "'")
            sql = sql.Replace("'END DATE LY'", "'" & Format(endDate, "MM/dd/yyyy 23:59:59") & "'")
        End If

        recordset.ActiveConnection = myDad.myConnection
        ' Long-running report queries get 120 seconds on both the ADO connection and this command.
        myDad.myConnection.CommandTimeout = 120
        Dim cmd2 As New OleDb.OleDbCommand(sql, myDad.myOleConnection)
        cmd2.CommandType = CommandType.Text
        cmd2.CommandTimeout = 120
        Dim reader2 As OleDb.OleDbDataReader
        reader2 = cmd2.ExecuteReader
        Try
            Dim colTotTot, colUnitTot As Integer
            Do While reader2.Read
                Dim currRow As DataRow = myValues.NewRow()
                ' Result columns are copied by position, so the query must return exactly one
                ' value per table column in the same order.
                For count = 0 To myValues.Columns.Count - 1
                    ' The query returns the text DIFFERENCE in a DIFF(%) slot. The percentage is
                    ' then computed from the two cells just filled, (current − LY) / LY × 100. For
                    ' example, 1200 and 1000 give "20.0".
                    If reader2.Item(count).ToString = "DIFFERENCE" Then
                        If Not FixNull(currRow.Item(count)) = "NaN" And Not FixNull(currRow.Item(count)) = "Infinity" And Not FixNull(currRow.Item(count - 2)) = "NaN" And Not FixNull(currRow.Item(count - 2)) = "Infinity" And Not FixNull(currRow.Item(count - 1)) = "NaN" And Not FixNull(currRow.Item(count - 1)) = "Infinity" Then
                            Dim testForInfinity As String = ""
                            Dim dblCalculations As Double
                            testForInfinity = ((currRow(count - 2) - currRow(count - 1)) / (currRow(count - 1)) * 100)
                            ' When the LY value is zero, the division gives a non-finite double.
                            ' That result is stored as text rather than formatted.
                            If Not FixNull(testForInfinity) = "NaN" And Not FixNull(testForInfinity) = "Infinity" Then
                                dblCalculations = ((currRow(count - 2) - currRow(count - 1)) / currRow(count - 1)) * 100
                                currRow(count) = FormatNumber(dblCalculations, 1)
                            Else
                                currRow(count) = FixNull(testForInfinity)
                            End If
                        End If
                    Else
                        ' Positive numbers are formatted with thousands separators and two
                        ' decimals. Zero, negative and text values are copied unchanged.
                        If Val(reader2(count)) > 0 Then
                            currRow(count) = Format(reader2(count), "######,##0.00")
                        Else
                            currRow(count) = reader2(count)
                        End If
                    End If
                    Dim colName As String = myValues.Columns(count).ColumnName.ToString
                    Dim colValue As String = currRow(count).ToString
                    If count = totColID Then
                        colTotTot = colTotTot + FixNullInt(currRow(count))
                    ElseIf count = totColID + 1 And totColID > -1 Then
                        colUnitTot = colUnitTot + FixNullInt(currRow(count))
                    ElseIf count = unitColID Then
                    ElseIf count = unitColID + 1 And unitColID > -1 Then
                    End If

                Next
                myValues.Rows.Add(currRow)
            Loop

        Catch ex As Exception
            cMsgBoxOK("OK", ex.ToString, "Error populating table values", True, True)
        Finally
            reader2.Close()
        End Try
        ' The grid builds its columns from the table in table order. This is why setSummary can
        ' use a grid column index as an index into the DataRow.
        GridControl1.DataSource = myValues
        ' Starts at 1 so the label column keeps its default format.
        For count = 1 To GridView1.Columns.Count - 1
            GridView1.Columns(count).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns(count).DisplayFormat.FormatString = "#,###,##0"
            GridView1.Columns(count).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Next
        If Not hasLY Then
            hideColumns()
        End If
        ' Sorting is turned off, so the rows keep the order the query returned.
        GridView1.OptionsCustomization.AllowSort = False
        GridView1.OptionsBehavior.Editable = False
        setSummary(divisionName)
    End Sub

    Sub hideColumns()
        Dim count As Integer = 0

        If hasLY = False Then
            For count = 0 To GridView1.Columns.Count - 1
                ' Tests the grid column Name, not FieldName. Only numeric LY columns are hidden,
                ' so a current-year column whose title ends in "LY" stays visible.
                If GridView1.Columns(count).Name.EndsWith("LY") AndAlso GridView1.Columns(count).ColumnType Is GetType(Double) Then
                    GridView1.Columns(count).Visible = False
                ElseIf GridView1.Columns(count).Name.EndsWith("DIFF(%)") Then
                    GridView1.Columns(count).Visible = False
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns how many of the division's columns are configured with last-year values. The
    ''' division is found by name, as in insertValues.
    ''' </summary>
    Function countLY(ByVal divisionName As String) As Integer
        Dim cmd As New OleDb.OleDbCommand
        Dim myColumns As Integer
        Dim count As Integer
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = "SELECT COUNT(COLTITLE) FROM agIntakeAnalysis2 WHERE INCLASTYEAR = 'TRUE' AND ',' + IDIVISIONID + ',' LIKE '%," & GetID("SYSID", "s3STAFFDIVISIONS", "DIVISION = '" & Replace(divisionName, "'", "''") & "'", myDad) & ",%'"
        Return cmd.ExecuteScalar

    End Function
    ''' <summary>
    ''' For each configuration row marked AddToSum, finds the grid column whose FieldName equals its
    ''' colTitle. It sums that column over every row into the financial or statistical total. When
    ''' incLastYear is set and hasLY is True, the next column, its LY column, is added to the
    ''' matching LY total.
    ''' </summary>
    Sub setSummary(ByVal divName As String)
        Dim sql As String
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        totalFin = 0
        totalFinLY = 0
        totalStat = 0
        totalStatLY = 0
        sql = "SELECT * FROM agIntakeAnalysis2 Where ',' + iDivisionID + ',' like '%," & GetID("SYSID", "S3STAFFDIVISIONS", "DIVISION = '" & Replace(divName, "'", "''") & "'", myDad) & ",%' AND AddToSum = 'TRUE'"
        rs.Open("SELECT * FROM agIntakeAnalysis2 Where ',' + iDivisionID + ',' like '%," & GetID("SYSID", "S3STAFFDIVISIONS", "DIVISION = '" & Replace(divName, "'", "''") & "'", myDad) & ",%' AND AddToSum = 'TRUE'")
        ' If the division has no AddToSum rows, the text boxes keep their earlier contents but are
        ' still made read-only.
        If Not rs.EOF Then
            rs.MoveFirst()
            While Not rs.EOF
                For count = 1 To GridView1.Columns.Count - 1
                    If GridView1.Columns(count).FieldName = rs.Fields("colTitle").Value Then
                        Dim currentGrid As DataRow
                        For colCount = 0 To GridView1.RowCount - 1
                            currentGrid = GridView1.GetDataRow(colCount)
                            If FixNull(rs.Fields("colType").Value) = "FINANCIAL" Then
                                totalFin = totalFin + FixNullInt(currentGrid.Item(count))
                                If FixNullBool(rs.Fields("incLastYear").Value) Then
                                    If hasLY Then totalFinLY += FixNullInt(currentGrid.Item(count + 1))
                                End If
                            ElseIf FixNull(rs.Fields("colType").Value) = "STATISTICAL" Then
                                totalStat = totalStat + FixNullInt(currentGrid.Item(count))
                                If FixNullBool(rs.Fields("incLastYear").Value) Then
                                    If hasLY Then totalStatLY += FixNullInt(currentGrid.Item(count + 1))
                                End If
                            End If
                        Next colCount
                    End If
                Next
                rs.MoveNext()
            End While
            TextEdit1.Text = Format(totalFin, "#,###,##0")
            TextEdit4.Text = Format(totalStat, "#,###,##0")
            If hasLY Then
                TextEdit2.Text = Format(totalFinLY, "#,###,##0")
                TextEdit5.Text = Format(totalStatLY, "#,###,##0")
            Else
                TextEdit2.Text = "N/A"
                TextEdit5.Text = "N/A"
            End If
            Dim difFin, difStat As Decimal
            ' The percentage change is computed only when the LY total is positive, and is 0
            ' otherwise. For example, 1200 against 1000 gives 20.0.
            If totalFinLY > 0 Then
                difFin = ((totalFin - totalFinLY) / totalFinLY) * 100
            Else
                difFin = 0
            End If
            If totalStatLY > 0 Then
                difStat = ((totalStat - totalStatLY) / totalStatLY) * 100
            Else
                difStat = 0
            End If
            If hasLY Then
                TextEdit3.Text = FormatNumber(difFin, 1)
                TextEdit6.Text = FormatNumber(difStat, 1)
            Else
                TextEdit3.Text = "N/A"
                TextEdit6.Text = "N/A"
            End If
        End If

        TextEdit1.Properties.ReadOnly = True
        TextEdit2.Properties.ReadOnly = True
        TextEdit3.Properties.ReadOnly = True
        TextEdit4.Properties.ReadOnly = True
        TextEdit5.Properties.ReadOnly = True
        TextEdit6.Properties.ReadOnly = True
        rs.Close()
    End Sub
    Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        ' Negative row handles are not data rows, so only data cells are coloured. Each painted
        ' cell runs a database query through getColor.
        If e.RowHandle >= 0 Then
            e.Appearance.BackColor = getColor(e.Column.Name, "COLBGCOL")
            e.Appearance.ForeColor = getColor(e.Column.Name, "COLTEXTCOL")
        End If
    End Sub
    ''' <summary>
    ''' Returns the configured colour for a grid column. colType names the configuration column to
    ''' read. The caller passes COLBGCOL or COLTEXTCOL.
    ''' </summary>
    Function getColor(ByVal invoiceName As String, ByVal colType As String) As Drawing.Color
        Dim theColTitle As String
        Dim theColor As Drawing.Color
        Dim cmd As OleDb.OleDbCommand
        Dim bColLY As Boolean
        If divID = 0 Then divID = GetID("SYSID", "s3STAFFDIVISIONS", "DIVISION = '" & Replace(divisionName, "'", "''") & "'", myDad)
        cmd = New OleDb.OleDbCommand
        ' Drops the first three characters of the grid column Name so that the rest matches
        ' colTitle.
        theColTitle = invoiceName.Remove(0, 3)
        cmd.Connection = myDad.myOleConnection
        ' LY columns have no configuration row of their own, so no query is run for them. A
        ' current-year column whose title ends in "LY" is text, and keeps its own colours.
        If theColTitle.EndsWith("LY") AndAlso GridView1.Columns.ColumnByName(invoiceName).ColumnType Is GetType(Double) Then
            ' Case-insensitive, because the caller passes "COLBGCOL". LY columns get a blue
            ' background. Their text colour is returned as an empty Color.
            If String.Equals(colType, "colBGCol", StringComparison.OrdinalIgnoreCase) Then
                theColor = Drawing.Color.Blue
            Else
            End If
        Else
            cmd.CommandText = "SELECT " & colType & " AS COLOUR FROM agintakeanalysis2 WHERE colTITLE = ? AND ',' + IDIVISIONID + ',' LIKE '%," & CStr(divID) & ",%'"
            cmd.Parameters.AddWithValue("@colTitle", theColTitle)
            Dim bColID As Integer
            ' The stored value is treated as a packed ARGB integer.
            theColor = Drawing.Color.FromArgb(FixNullInt(cmd.ExecuteScalar))
        End If
        Return theColor
    End Function

    ''' <summary>
    ''' Moves each configured column to its FIELDORDER position, then places its LY column one
    ''' position to the right and its DIFF(%) column two positions to the right.
    ''' </summary>
    Sub orderFields()
        Dim posNum As Integer
        Dim colCount, LYcolCount, diffCount As Integer
        Dim i As Integer
        Dim invoiceName As String
        For i = 1 To GridView1.Columns.Count - 1
            'Get the column position from the old grid
            invoiceName = GridView1.Columns(i).FieldName
            ' LY and DIFF(%) columns do not look up a position. They reuse posNum from the column
            ' before them.
            If Not invoiceName.EndsWith("LY") And Not invoiceName.EndsWith("DIFF(%)") Then
                posNum = getFieldPos(invoiceName)
            End If

            ' 666 is the "no configuration row" value that getFieldPos returns. Columns with this
            ' value keep their position.
            If Not posNum = 666 Then
                'If the field exists then alter its position and that of it's assoiated LY and DIffand further columns
                GridView1.Columns(invoiceName).VisibleIndex = posNum
                'If it has a LY there will be one to the right => increment
                If hasLYField(invoiceName) Then
                    LYcolCount = GridView1.Columns(invoiceName & "LY").VisibleIndex
                    GridView1.Columns(invoiceName & "LY").VisibleIndex = posNum + 1
                End If
                If hasDiffField(invoiceName) Then
                    diffCount = GridView1.Columns(invoiceName & "DIFF(%)").VisibleIndex
                    GridView1.Columns(invoiceName & "DIFF(%)").VisibleIndex = posNum + 2
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the FIELDORDER of the named column for divID, or 666 when no row or value is found.
    ''' The query runs a second time to get the returned value.
    ''' </summary>
    Function getFieldPos(ByVal colName As String) As Integer
        Dim cmd As OleDb.OleDbCommand
        cmd = New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = "SELECT FIELDORDER FROM AGINTAKEANALYSIS2 Where ',' + iDivisionID + ',' like '%," & divID & ",%' AND colTitle = ?"
        cmd.Parameters.AddWithValue("@colTitle", colName)
        If FixNull(cmd.ExecuteScalar) = "" Then
            Return 666
        Else
            Return cmd.ExecuteScalar
        End If
    End Function

    ''' <summary>
    ''' True when the named column of divID is configured to include last-year values.
    ''' </summary>
    Function hasLYField(ByVal colname As String) As Boolean
        Dim cmd As OleDb.OleDbCommand
        cmd = New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = "SELECT incLASTYEAR FROM AGINTAKEANALYSIS2 Where ',' + iDivisionID + ',' like '%," & divID & ",%' AND colTitle = ?"
        cmd.Parameters.AddWithValue("@colTitle", colname)
        Return FixNullBool(cmd.ExecuteScalar)
    End Function
    ''' <summary>
    ''' True when the named column of divID has a percentage-difference column.
    ''' </summary>
    Function hasDiffField(ByVal colname As String) As Boolean
        Dim cmd As OleDb.OleDbCommand
        cmd = New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection

        cmd.CommandText = "SELECT diffField FROM AGINTAKEANALYSIS2 Where ',' + iDivisionID + ',' like '%," & divID & ",%' AND colTitle = ?"
        cmd.Parameters.AddWithValue("@colTitle", colname)
        Return FixNullBool(cmd.ExecuteScalar)
    End Function
End Class
