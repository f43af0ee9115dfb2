' Maintains the invoice analysis column definitions kept in AGINTAKEANALYSIS2 for staff divisions.
' btnAdd_Click validates the editors, converts the typed equation into a comma-separated token
' form, inserts one row and then refreshes the grids. popReportGrids reads a division's rows into
' GridControl1 with the commas shown as spaces, and GridView2_Click loads the focused row back
' into the same editors. The two methods share fixed column positions, so they must change
' together. Form fields such as equation, fieldAdded and invoiceID carry state between the
' handlers, and popDivisionGrid separately lists division groupings with their customer type
' names.
Partial Public Class frmIntakeAnalysisAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Checks the editor state in a fixed order and shows only the first failing message; when
    ''' every check passes it inserts one AGINTAKEANALYSIS2 row. Whatever the outcome, both grids
    ''' are refreshed afterwards for the division resolved here.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Cursor.Current = Cursors.WaitCursor

        Dim division, SEED, fieldOrder, lineNr As Integer
        Dim sql, sEquation, prevItem As String
        Dim cmd As OleDb.OleDbCommand
        Dim newRowStr() As String

        cmd = New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        ' The division is resolved from the combo text before validation because the last check
        ' needs it; a name with no matching row is reported as unrecognised by the division = 0
        ' test.
        cmd.CommandText = "SELECT sysID FROM S3STAFFDIVISIONS WHERE DIVISION = ?"
        cmd.Parameters.AddWithValue("DIVISION", cbDivision.Text)
        division = s3GBCode.FixNullInt(cmd.ExecuteScalar)

        If fieldAdded = False Then
            s3GBCode.cMsgBoxOK("OK", "You need to add another field from the " & LabelControl5.Text & " list box.", "Error", 1, 1)
        ElseIf equation = "" Then
            s3GBCode.cMsgBoxOK("OK", "You need to add a field from the " & LabelControl5.Text & " list box.", "Error", 1, 1)
        ElseIf txtColName.Text = "" Then
            s3GBCode.cMsgBoxOK("OK", "No column name entered.", "Error", 1, 1)
        ElseIf txtColName.Text.Contains(" ") Then
            s3GBCode.cMsgBoxOK("OK", "No gaps in the column name.", "Error", 1, 1)
        ElseIf nameCheck(txtColName.Text) > 0 Then
            s3GBCode.cMsgBoxOK("OK", "There is already an invoice field with that name setup for that division.", "Error", 1, 1)
        ElseIf txtColType.Text = "" Then
            s3GBCode.cMsgBoxOK("OK", "No column type entered.", "Error", 1, 1)
        ElseIf division = 0 Then
            s3GBCode.cMsgBoxOK("OK", "Division selected not recognised.", "Error", 1, 1)
        Else

            getCollections()

            cmd = New OleDb.OleDbCommand
            cmd.Connection = myDad.myOleConnection

            ' The next order is one past the highest FIELDORDER in the whole table, not just this
            ' division's rows, so new columns sort after every existing one.
            cmd.CommandText = "SELECT MAX(FIELDORDER) FROM AGINTAKEANALYSIS2"

            fieldOrder = s3GBCode.FixNullInt(cmd.ExecuteScalar) + 1

            lineNr = 0
            ' SEED becomes the new row's SYSINTAKEANALYSIS key, which GridView2_Click and getColor
            ' later use to find the row.
            SEED = s3GBCode.GetNewSeed(myDad)

            sEquation = ""
            prevItem = ""

            ' Rewrites the typed equation into its stored form: operators are wrapped in commas,
            ' other non-space characters are kept, and a space is dropped when it follows a
            ' bracket or operator. Example: in "[Qty] * [Price]" the space after "]" is dropped,
            ' "*" becomes ",*,", the next space is dropped, giving "[Qty],*,[Price]".
            ' popReportGrids turns commas back into spaces, so a row loaded by GridView2_Click
            ' re-encodes to the same string.
            For Each i As String In equation

                If i = "+" Or i = "-" Or i = "*" Or i = "/" Or i = "%" Then
                    sEquation += "," & i & ","
                ElseIf i = "[" Then
                    If sEquation = "" Then
                        sEquation += i
                    Else
                        sEquation += i
                    End If
                ElseIf i = "]" Then
                    sEquation += i
                ElseIf i <> " " Then
                    sEquation += i
                Else
                    If prevItem <> "[" And prevItem <> "]" And prevItem <> "+" And prevItem <> "-" And prevItem <> "*" And prevItem <> "/" And prevItem <> "%" Then
                        sEquation += i
                    End If
                End If

                prevItem = i
            Next

            MsgBox(sEquation)
            ' An unchecked CheckEdit1 means an ordinary column, saved with its cost type, ordering
            ' levels, status and both colours.
            If CheckEdit1.CheckState = CheckState.Unchecked Then
                ' OleDb binds ? placeholders by position, so the AddWithValue calls below must
                ' stay in the same order as the column list; the names passed are not used for
                ' matching.
                sql = "INSERT INTO AGINTAKEANALYSIS2 (SYSINTAKEANALYSIS, sEquation, COLTYPE, PRICETYPE, COLTITLE, INCLASTYEAR, sORDLVL1, sORDLVL2, sORDLVL3, sORDLVL4, sORDLVL5, sORDLVL6, sORDLVL7, sORDSTATUS, totField, diffField, fieldOrder, addToSum, iDivisionID, colBGCol, colTextCol ) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("SYSINTAKEANALYSIS", SEED)
                cmd.Parameters.AddWithValue("sEquation", sEquation)
                cmd.Parameters.AddWithValue("COLTYPE", txtColType.Text)
                cmd.Parameters.AddWithValue("PRICETYPE", txtCostType.Text)
                cmd.Parameters.AddWithValue("COLTITLE", txtColName.Text)
                ' Check states are stored as integers: Unchecked 0, Checked 1, Indeterminate 2.
                cmd.Parameters.AddWithValue("INCLASTYEAR", CInt(CheckEdit2.CheckState))
                ' Ordering-level and status values that are Nothing are stored as empty strings
                ' instead.
                cmd.Parameters.AddWithValue("sORDLVL1", If(level1, ""))
                cmd.Parameters.AddWithValue("sORDLVL2", If(level2, ""))
                cmd.Parameters.AddWithValue("sORDLVL3", If(level3, ""))
                cmd.Parameters.AddWithValue("sORDLVL4", If(level4, ""))
                cmd.Parameters.AddWithValue("sORDLVL5", If(level5, ""))
                cmd.Parameters.AddWithValue("sORDLVL6", If(level6, ""))
                cmd.Parameters.AddWithValue("sORDLVL7", If(level7, ""))
                cmd.Parameters.AddWithValue("sORDSTATUS", If(status, ""))
                cmd.Parameters.AddWithValue("totField", CInt(CheckEdit1.CheckState))
                cmd.Parameters.AddWithValue("diffField", CInt(CheckEdit4.CheckState))
                cmd.Parameters.AddWithValue("fieldOrder", fieldOrder)
                cmd.Parameters.AddWithValue("addToSum", CInt(CheckEdit5.CheckState))
                cmd.Parameters.AddWithValue("iDivisionID", division)
                ' Colours are stored as ARGB integers, which getColor returns and GridView2_Click
                ' turns back into colours with Color.FromArgb.
                cmd.Parameters.AddWithValue("colBGCol", colBGCol.Color.ToArgb)
                cmd.Parameters.AddWithValue("colTextCol", colTextCol.Color.ToArgb)
            Else
                ' A total field combines other columns. Each token that is not an operator is
                ' looked up by COLTITLE, and that column's stored equation is joined on with
                ' ",+,". sEquation is cleared after the split, so only the looked-up equations
                ' are stored.
                newRowStr = sEquation.Split(",")
                sEquation = ""

                For Each tKey As String In newRowStr
                    ' Empty tokens and operators are skipped, so for "[Qty],-,[Price]" only
                    ' "[Qty]" and "[Price]" are looked up, and the minus is not kept in the
                    ' result.
                    If tKey <> "" And tKey <> "+" And tKey <> "*" And tKey <> "-" And tKey <> "/" And tKey <> "%" Then

                        ' The lookup matches the title across every division, not only the
                        ' selected one.
                        sql = "SELECT sEquation FROM agIntakeAnalysis2 WHERE COLTITLE = ?"
                        cmd.CommandText = sql
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("COLTITLE", tKey)

                        ' A failed lookup shows a message and the loop carries on, so the total is
                        ' saved with whatever equations were collected.
                        If sEquation = "" Then
                            Try
                                sEquation = cmd.ExecuteScalar
                            Catch ex As Exception
                                s3GBCode.cMsgBoxOK("OK", "Error getting total equation", "Error", 1, 1)
                            End Try
                        Else
                            Try
                                sEquation = sEquation & ",+," & cmd.ExecuteScalar
                            Catch ex As Exception
                                s3GBCode.cMsgBoxOK("OK", "Error getting total equation", "Error", 1, 1)
                            End Try
                        End If


                    End If
                Next
                ' Single quotes are stripped from the combined equation before it is saved.
                sEquation = sEquation.Replace("'", "")
                ' A total row leaves out price type, ordering levels, status and colours, so those
                ' columns get whatever the table supplies for an omitted column.
                sql = "INSERT INTO AGINTAKEANALYSIS2 (SYSINTAKEANALYSIS, sEquation, COLTYPE, COLTITLE, INCLASTYEAR, TOTFIELD, DIFFFIELD, ADDTOSUM, FIELDORDER, iDivisionID) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("SYSINTAKEANALYSIS", SEED)
                cmd.Parameters.AddWithValue("sEquation", sEquation)
                cmd.Parameters.AddWithValue("COLTYPE", txtColType.Text)
                cmd.Parameters.AddWithValue("COLTITLE", txtColName.Text)
                cmd.Parameters.AddWithValue("INCLASTYEAR", CInt(CheckEdit2.CheckState))
                cmd.Parameters.AddWithValue("TOTFIELD", CInt(CheckEdit1.CheckState))
                cmd.Parameters.AddWithValue("DIFFFIELD", CInt(CheckEdit4.CheckState))
                cmd.Parameters.AddWithValue("ADDTOSUM", CInt(CheckEdit5.CheckState))
                cmd.Parameters.AddWithValue("FIELDORDER", fieldOrder)
                cmd.Parameters.AddWithValue("iDivisionID", division)

            End If

            ' Both branches leave their INSERT in sql and its parameters on cmd; a write failure
            ' is reported but not rethrown, so the grids still refresh.
            cmd.CommandText = sql
            Try
                cmd.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "Error writing to AGINTAKEANALYSIS.", "Error", 1, 1)

            End Try

        End If

        ' Runs even when validation failed; if division is 0, popReportGrids picks a division from
        ' the table itself.
        popReportGrids(division)


        popOrderGrid()

        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills GridControl1 with every AGINTAKEANALYSIS2 row whose division list contains divID, sets
    ''' the division combo and caption to match, and reports other divisions that share those rows.
    ''' With divID 0 it first takes the division of the first row returned.
    ''' </summary>
    Sub popReportGrids(ByVal divID As Integer)

        Dim DivisionsTable As New DataTable("Divisions")
        Dim sRowData() As String
        Dim dcConName As DataColumn

        Dim drCust As DataRow

        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        Dim sdivision As String
        Dim tSelectSQL As String
        Dim tTable As DataTable
        Dim cmd As OleDb.OleDbCommand
        Dim tstr As String
        Dim hasGroupings As Boolean = False

        sdivision = ""

        If divID = 0 Then
            cmd = New OleDb.OleDbCommand
            cmd.Connection = myDad.myOleConnection
            ' COUNT of a column ignores NULLs, so this counts only rows that have a division list.
            cmd.CommandText = "SELECT count(iDIVISIONID) FROM AGINTAKEANALYSIS2"

            If cmd.ExecuteScalar > 0 Then
                ' ExecuteScalar returns only the first column of the first row, so only that row's
                ' division list is used, and its first entry becomes divID.
                cmd.CommandText = "SELECT isnull(iDIVISIONID,0) FROM AGINTAKEANALYSIS2"

                sdivision = s3GBCode.FixNull(cmd.ExecuteScalar.ToString())
                sRowData = sdivision.Split(", ")
                divID = sRowData(0)
                ' If that first entry is 0 the method returns before binding anything, and
                ' popOrderGrid is not called.
                If divID = 0 Then
                    Exit Sub
                End If
            End If
        End If

        If divID <> 0 Then

            sdivision = ""
            ' Sets the combo to the division's name; the rows below compare against this text to
            ' find other divisions.
            cbDivision.Text = s3GBCode.GetText("DIVISION", "S3STAFFDIVISIONs", "SYSID = " & divID, myDad)
            TextEdit3.Text = "Viewing invoice fields for " & cbDivision.Text
            TextEdit3.Properties.ReadOnly = True
            cbDivision.BringToFront()

            ' Wrapping both the stored list and the id in commas makes LIKE match whole entries
            ' only: the list "3,17" becomes ",3,17,", which matches divID 3 or 17 but not 1 or 7.
            tSelectSQL = "Select * from agINTAKEANALYSIS2 WHERE ',' + IDIVISIONID + ',' like '%," & divID & ",%' ORDER BY FIELDORDER"


            ' Column positions are fixed: GridView2_Click reads entries 0 to 8 by index and
            ' entries 0 and 9 are hidden below, so any added or reordered column must be mirrored
            ' there.
            tTable = New DataTable("Fields")
            dcConName = New DataColumn
            dcConName.ColumnName = "Field ID"
            dcConName.ReadOnly = True
            tTable.Columns.Add(dcConName)

            dcConName = New DataColumn
            dcConName.ColumnName = "Field Name"
            dcConName.ReadOnly = True
            tTable.Columns.Add(dcConName)

            dcConName = New DataColumn
            dcConName.ColumnName = "Field Type"
            dcConName.ReadOnly = True
            tTable.Columns.Add(dcConName)

            dcConName = New DataColumn
            dcConName.ColumnName = "Cost Type"
            dcConName.ReadOnly = True
            tTable.Columns.Add(dcConName)

            dcConName = New DataColumn
            dcConName.ColumnName = "Field Equation"
            dcConName.ReadOnly = True
            tTable.Columns.Add(dcConName)

            dcConName = New DataColumn
            dcConName.ColumnName = "Include Last Year's Results"
            dcConName.ReadOnly = True
            tTable.Columns.Add(dcConName)

            dcConName = New DataColumn
            dcConName.ColumnName = "Is Column Total Field"
            dcConName.ReadOnly = True
            tTable.Columns.Add(dcConName)

            dcConName = New DataColumn
            dcConName.ColumnName = "Include Difference Column"
            dcConName.ReadOnly = True
            tTable.Columns.Add(dcConName)

            dcConName = New DataColumn
            dcConName.ColumnName = "Include Total in Summary Box"
            dcConName.ReadOnly = True
            tTable.Columns.Add(dcConName)

            dcConName = New DataColumn
            dcConName.ColumnName = "Division ID"
            dcConName.ReadOnly = True
            tTable.Columns.Add(dcConName)

            ' Passing -1 for both cursor type and lock type leaves ADO to choose its defaults.
            rs.Open(tSelectSQL, , -1, -1)

            If rs.EOF = False Then
                rs.MoveFirst()
                While rs.EOF = False

                    drCust = tTable.NewRow

                    drCust(0) = rs.Fields("sysIntakeAnalysis").Value
                    drCust(1) = rs.Fields("ColTitle").Value
                    drCust(2) = rs.Fields("ColType").Value
                    drCust(3) = s3GBCode.FixNull(rs.Fields("PriceType").Value)
                    ' Stored commas are shown as spaces, so "[Qty],*,[Price]" appears as "[Qty] *
                    ' [Price]".
                    drCust(4) = Replace(rs.Fields("sEquation").Value.ToString(), ",", " ")
                    drCust(5) = s3GBCode.FixNullBool(rs.Fields("incLastYear").Value)
                    drCust(6) = s3GBCode.FixNullBool(rs.Fields("totField").Value)
                    drCust(7) = s3GBCode.FixNullBool(rs.Fields("diffField").Value)
                    drCust(8) = s3GBCode.FixNullBool(rs.Fields("addToSum").Value)
                    drCust(9) = s3GBCode.FixNull(rs.Fields("iDivisionID").Value)

                    ' Each entry in the row's division list other than the shown division is
                    ' looked up by name and added once; the duplicate test is a substring match on
                    ' the text gathered so far.
                    sRowData = drCust(9).ToString.Split(", ")

                    For Each tstr In sRowData
                        If tstr <> "" And s3GBCode.GetText("DIVISION", "s3StaffDivisions", "sysID = " & tstr, myDad) <> cbDivision.Text Then
                            If sdivision = "" Then
                                sdivision = s3GBCode.GetText("DIVISION", "s3StaffDivisions", "sysID = " & tstr, myDad)
                            Else
                                If sdivision.Contains(s3GBCode.GetText("DIVISION", "s3StaffDivisions", "sysID = " & tstr, myDad)) = False Then
                                    sdivision += ", " & s3GBCode.GetText("DIVISION", "s3StaffDivisions", "sysID = " & tstr, myDad)
                                End If
                            End If

                        End If

                    Next

                    ' A comma in the list means the row belongs to more than one division, which
                    ' turns on the shared-settings notice and chBOwn.
                    If drCust(9).ToString.IndexOf(",") > -1 Then
                        hasGroupings = True
                    End If

                    tTable.Rows.Add(drCust)
                    rs.MoveNext()
                End While
            End If

            GridControl1.DataSource = tTable

            GridView2.Columns(0).Visible = False
            GridView2.Columns(9).Visible = False

            rs.Close()

            ' sdivision builds up across all rows, so the notice names every other division found
            ' in any row.
            If hasGroupings = True Then
                TextEdit3.Text = TextEdit3.Text & " This division shares field invoice settings with another division(s). " & sdivision
                chBOwn.Visible = True
            Else
                ' The box is unchecked as well as hidden, so a hidden box cannot keep a checked
                ' state.
                chBOwn.Visible = False
                chBOwn.CheckState = CheckState.Unchecked
            End If

        End If

        ' popOrderGrid runs at the end on every path except the early return above.
        popOrderGrid()
    End Sub
    ''' <summary>
    ''' Lists each division grouping with its group id and the names of the customer types in its
    ''' filter, and binds the result to GridControl2.
    ''' </summary>
    Sub popDivisionGrid()

        Dim DivisionsTable As New DataTable("Divisions")
        Dim sRowData() As String
        Dim dcConName As DataColumn

        Dim drCust As DataRow

        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        Dim sdivision As String
        Dim SqlCmd As String
        Dim tKey As String
        Dim hasGroupings As Boolean = False

        sdivision = ""

        rs.ActiveConnection = myDad.myConnection


        dcConName = New DataColumn
        dcConName.ColumnName = "Division"
        dcConName.ReadOnly = True
        DivisionsTable.Columns.Add(dcConName)

        dcConName = New DataColumn
        dcConName.ColumnName = "Grouping By"
        dcConName.ReadOnly = True
        DivisionsTable.Columns.Add(dcConName)

        dcConName = New DataColumn
        dcConName.ColumnName = "Customer Type"
        dcConName.ReadOnly = True
        DivisionsTable.Columns.Add(dcConName)

        SqlCmd = "SELECT     s3STAFFDIVISIONS.DIVISION, agREPORTDIVISIONGROUPINGS.GROUPID, agREPORTDIVISIONGROUPINGS.GROUPFILTER FROM         agREPORTDIVISIONGROUPINGS INNER JOIN s3STAFFDIVISIONS ON agREPORTDIVISIONGROUPINGS.IDIVISIONID = s3STAFFDIVISIONS.SYSID"

        rs.Open(SqlCmd, , -1, -1)

        If rs.EOF = False Then
            rs.MoveFirst()

            While rs.EOF = False
                ' GROUPFILTER holds comma-separated customer type ids; each is looked up to its
                ' description and followed by a comma, so "2,5" shows two descriptions with a
                ' trailing comma. Empty entries, such as one after a final comma, are skipped.
                sRowData = rs.Fields("GROUPFILTER").Value.ToString.Split(",")
                sdivision = ""
                For Each tKey In sRowData
                    If tKey <> "" Then
                        sdivision = sdivision & s3GBCode.GetText("Description", "s3customertypes", "sysid = " & tKey, myDad) & ","
                    End If
                Next

                drCust = DivisionsTable.NewRow

                drCust(0) = rs.Fields("DIVISION").Value
                drCust(1) = rs.Fields("GROUPID").Value
                drCust(2) = sdivision

                DivisionsTable.Rows.Add(drCust)
                rs.MoveNext()
            End While

        End If

        rs.Close()

        GridControl2.DataSource = DivisionsTable
    End Sub

    ''' <summary>
    ''' Loads the focused report row into the editors, using the column positions that
    ''' popReportGrids built.
    ''' </summary>
    Private Sub GridView2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView2.Click
        Dim i As Integer

        i = 0

        ' Clears the selection in chLBInvField before the row's data is loaded.
        chLBInvField.SelectedIndex = -1
        If GridView2.RowCount > 0 Then
            Dim SelectedRow As DataRow = GridView2.GetDataRow(GridView2.FocusedRowHandle)

            txtColName.Text = SelectedRow(1)
            txtColType.Text = SelectedRow(2)
            txtCostType.Text = SelectedRow(3)
            LabelControl3.Visible = True

            ' The equation comes from the display column in its space-separated form; btnAdd_Click
            ' re-encodes it to the comma form.
            equation = s3GBCode.FixNull(SelectedRow(4))
            LabelControl3.Text = equation

            ' invoiceID holds the row's SYSINTAKEANALYSIS key for setCollections and the colour
            ' lookups.
            invoiceID = SelectedRow(0)

            setCollections(invoiceID)

            ' getColor returns the stored ARGB integer; total rows are saved without colours, so
            ' for them the value is derived from a null.
            colBGCol.Color = Color.FromArgb(getColor(invoiceID, "COLBGCOL"))
            colTextCol.Color = Color.FromArgb(getColor(invoiceID, "COLTEXTCOL"))

            ' fieldAdded is only set to True here, so a row with an empty equation leaves the
            ' earlier value in place.
            If equation <> "" Then
                fieldAdded = True
            End If


            If s3GBCode.FixNullBool(SelectedRow(5)) = False Then
                CheckEdit2.CheckState = CheckState.Unchecked
            Else
                CheckEdit2.CheckState = CheckState.Checked
            End If

            If s3GBCode.FixNullBool(SelectedRow(6)) = False Then
                CheckEdit1.CheckState = CheckState.Unchecked
            Else
                CheckEdit1.CheckState = CheckState.Checked
            End If


            ' The difference option is enabled only when last year's results are included, and
            ' this is set from CheckEdit2 before CheckEdit4's own state is loaded.
            If CheckEdit2.CheckState = CheckState.Checked Then
                CheckEdit4.Enabled = True
            Else
                CheckEdit4.Enabled = False
            End If

            If s3GBCode.FixNullBool(SelectedRow(7)) = False Then
                CheckEdit4.CheckState = CheckState.Unchecked
            Else
                CheckEdit4.CheckState = CheckState.Checked
            End If


            If s3GBCode.FixNullBool(SelectedRow(8)) = False Then
                CheckEdit5.CheckState = CheckState.Unchecked
            Else
                CheckEdit5.CheckState = CheckState.Checked
            End If


        End If

    End Sub

    ''' <summary>
    ''' Returns the integer stored in the named column for one row; colType goes straight into the
    ''' SQL as the column name and is passed only COLBGCOL or COLTEXTCOL in this class.
    ''' </summary>
    Function getColor(ByVal invoiceID As Integer, ByVal colType As String) As Integer
        Dim cmd As New OleDb.OleDbCommand

        cmd.Connection = myDad.myOleConnection

        cmd.CommandText = "SELECT " & colType & " AS COLOUR FROM agintakeanalysis2 WHERE SYSINTAKEANALYSIS = " & invoiceID

        getColor = s3GBCode.FixNullInt(cmd.ExecuteScalar)
    End Function
End Class
