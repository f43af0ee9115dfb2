' Handles the batch, missing-item and order grids of the machine process form: it sends ticked
' missing items to the saw list, takes orders back out of a batch, counts selected units, builds
' type-code filter clauses, and styles the grid rows and colour cells. The button handlers all
' reach the database through the shared myDad connections. They use OleDb commands for
' parameterized writes and ADODB recordsets for reads. After each change they call RefreshList and
' then RefreshCutList, which is skipped while loadin is True, so the grids reload from the tables
' just written. tbremove carries the order number between the focused batch row and the remove
' actions.
Partial Public Class frmMachineProcessList
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sends every ticked missing row to the saw list as a new cut entry, then removes the matching
    ''' missing records, but only for rows whose insert succeeded.
    ''' </summary>
    Private Sub btSendMissing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btsendmissing.Click
        Dim GVors As Boolean = False

        ' A quick scan stops at the first ticked row; with none ticked the user is only told there
        ' is nothing to send.
        For xx As Short = 0 To GVmissing.RowCount - 1
            If GVmissing.GetRowCellValue(xx, "CHECK") = True Then
                GVors = True
                Exit For
            End If
        Next
        If GVors = True Then
            ' The button stays disabled while the inserts and deletes run, so a second click
            ' cannot send the same rows again; it is enabled again only after both refreshes.
            btsendmissing.Enabled = False
            Dim cmd As New OleDb.OleDbCommand
            ' Both batch values are taken once before the loop, so every row sent in this click
            ' shares the same BATCHNO and BATCHSEQ.
            Dim RangeSeed As Long = GetNewBatchSeed(myDad)
            Dim seed As Long = GetNewBatchSeed(myDad)

            cmd.Connection = myDad.myOleConnection
            Dim ii As Long = 0
            Dim insertsql As String
            Dim failedRows As New System.Collections.Generic.List(Of Long)
            For ii = 0 To GVmissing.RowCount - 1
                If GVmissing.GetRowCellValue(ii, "CHECK") = True Then
                    insertsql = "INSERT INTO s3SAWLIST (SYSID,SAW,COLOUR,PART,MATERIAL,QTY,CUTSTATUS,DATEADDED,TIMEADDED,USERADDED,BATCHNO,BATCHSEQ,MISSING,RANGEID) VALUES"
                    ' CUTSTATUS is fixed at 1 and MISSING at 'TRUE' in the SQL text; OleDb
                    ' placeholders are positional, so the AddWithValue calls below must stay in
                    ' the column order of the INSERT list, whatever names they carry.
                    insertsql = insertsql & "(?,?,?,?,?,?,1,?,?,?,?,?,'TRUE',?)"
                    cmd.CommandText = insertsql
                    cmd.Parameters.Clear()
                    ' Each row gets its own SYSID from GetNewSeed, while the saw is the one shown
                    ' in hiddenSawToSendList for every row.
                    cmd.Parameters.AddWithValue("SYSID", GetNewSeed(myDad))
                    cmd.Parameters.AddWithValue("SAW", hiddenSawToSendList.Text)
                    cmd.Parameters.AddWithValue("COLOUR", GVmissing.GetRowCellValue(ii, "COLORID"))
                    cmd.Parameters.AddWithValue("PART", GVmissing.GetRowCellValue(ii, "PARTID"))
                    cmd.Parameters.AddWithValue("MATERIAL", GVmissing.GetRowCellValue(ii, "MATID"))
                    cmd.Parameters.AddWithValue("QTY", GVmissing.GetRowCellValue(ii, "QTY"))
                    ' Date and time are stored as separate strings, month/day/year and 24-hour
                    ' HH:mm:ss, each read from Now when the row is inserted.
                    cmd.Parameters.AddWithValue("DATEADDED", Format(Now(), "MM/dd/yyyy"))
                    cmd.Parameters.AddWithValue("TIMEADDED", Format(Now(), "HH:mm:ss"))
                    cmd.Parameters.AddWithValue("USERADDED", myDad.UserId)
                    cmd.Parameters.AddWithValue("BATCHNO", RangeSeed)
                    cmd.Parameters.AddWithValue("BATCHSEQ", seed)
                    cmd.Parameters.AddWithValue("RANGEID", GVmissing.GetRowCellValue(ii, "RANGEID"))
                    Try
                        ' A failed insert is noted so that its missing row is kept, and the loop goes on to the next ticked row.
                        cmd.ExecuteScalar()
                    Catch ex As Exception
                        ' failedRows holds grid row indexes, which the delete loop checks against
                        ' the same indexes, so the grid rows must not move between the two loops.
                        failedRows.Add(ii)
                    End Try
                End If
            Next
            ' Deletes run only after all inserts, so a row whose insert failed keeps its missing
            ' record and can be sent again.
            For ii = 0 To GVmissing.RowCount - 1
                If GVmissing.GetRowCellValue(ii, "CHECK") = True AndAlso Not failedRows.Contains(ii) Then
                    ' The delete matches on colour and part only, so it removes every missing
                    ' record with that pair, not just the one shown in this row.
                    insertsql = "DELETE FROM s3ORDERMISSING WHERE COLORID=? AND PARTID=?"
                    cmd.CommandText = insertsql
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("COLORID", GVmissing.GetRowCellValue(ii, "COLORID"))
                    cmd.Parameters.AddWithValue("PARTID", GVmissing.GetRowCellValue(ii, "PARTID"))
                    Try
                        ' A failed delete is ignored; by then the item is already in the saw list.
                        cmd.ExecuteScalar()
                    Catch ex As Exception
                    End Try
                End If
            Next
            RefreshList()
            RefreshCutList()
            btsendmissing.Enabled = True
        Else
            cMsgBoxOK("Ok", "There are no Missing Items Ticked to Send.", "Send Ticked Missing", False, False)
        End If
    End Sub
    Private Sub btRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btrefresh.Click
        ' Both lists reload only when loadin is False, the same guard the other handlers use.
        If loadin = False Then
            RefreshList()
            RefreshCutList()
        End If
    End Sub


    ''' <summary>
    ''' Builds a bracketed OR condition on s3STOCKTYPES.sTYPECODE from the type IDs linked to
    ''' machines of the group in GlobGroupNumber, and binds the same query result to Hiddentypelist.
    ''' Typestr picks both the ID column and the agMACHINE...TYPES table, and Marker switches the
    ''' alias to s3STOCKTYPES_1.
    ''' </summary>
    Public Function SQLtypes(ByVal Typestr As String, ByVal Marker As Boolean) As String
        Dim result As String = ""
        Dim rsTypes As New ADODB.Recordset
        Dim Tpos As Short = 0
        Dim start1 As String = ""
        Dim oradp As System.Data.OleDb.OleDbDataAdapter
        Dim dt As System.Data.DataTable
        Dim startSQL As String = ""


        result = " SELECT DISTINCT (s" & Typestr & "ID) as 'TYPE' , sSYSMACHINEGROUPS "
        result = result + " FROM agMACHINE" & Typestr & "TYPES  inner join  "
        result = result & " agMACHINES on agMACHINES.sSYSMACHINES  = sMACHINEID inner join "
        result = result & " agMACHINEGROUPS on agMACHINEGROUPS.sSYSMACHINEGROUPS = sGROUPID"
        ' Single quotes in the group number are doubled so it stays one SQL string literal;
        ' Typestr goes in unquoted, so it must be a bare name fragment.
        result = result + " WHERE sSYSMACHINEGROUPS = '" + Replace(GlobGroupNumber, "'", "''") + "'"
        ' The same query runs twice: the ADODB recordset drives the loop below, while the OleDb
        ' table only feeds Hiddentypelist.
        rsTypes.Open(result, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        oradp = New OleDb.OleDbDataAdapter(result, myDad.myOleConnection)
        dt = New DataTable("TypesTBL")
        oradp.Fill(dt)
        Hiddentypelist.DataSource = dt

        startSQL = " ( "
        Try
            ' With types A and B and Marker False, the result is ( (s3STOCKTYPES.sTYPECODE='A') OR
            ' (s3STOCKTYPES.sTYPECODE='B') ), extra spaces aside; start1 is empty before the first
            ' term and " OR " after it.
            For Tpos = 0 To rsTypes.RecordCount - 1
                startSQL = startSQL + start1 & " (s3STOCKTYPES"
                If Marker = True Then
                    startSQL = startSQL & "_1"
                Else
                End If
                startSQL = startSQL & ".sTYPECODE='" & rsTypes.Fields("TYPE").Value.ToString & "') "
                start1 = " OR "
                rsTypes.MoveNext()
            Next
            rsTypes.Close()
        Catch ex As Exception
        End Try
        ' With no terms the clause would be empty brackets, so one fixed placeholder code is put
        ' in to keep it a valid condition.
        If startSQL = " ( " Then
            startSQL = startSQL & " (s3STOCKTYPES.sTYPECODE='-99999999') "
        End If
        startSQL = startSQL & " )"
        Return startSQL
    End Function

    ''' <summary>
    ''' Works like SQLtypes but over the type IDs of all machine groups, with no group filter. It
    ''' returns an empty string instead of a placeholder when no types are found, so the caller has
    ''' to handle a missing clause.
    ''' </summary>
    Public Function SQLtypes1(ByVal Typestr As String, ByVal Marker As Boolean) As String
        Dim result As String = ""
        Dim rsTypes As New ADODB.Recordset
        Dim Tpos As Short = 0
        Dim start1 As String = ""
        Dim oradp As System.Data.OleDb.OleDbDataAdapter
        Dim dt As System.Data.DataTable
        Dim typecount As Integer = 0
        Dim startSQL As String = ""


        result = " SELECT DISTINCT (s" & Typestr & "ID) as 'TYPE' "
        result = result + " FROM agMACHINE" & Typestr & "TYPES  inner join  "
        result = result & " agMACHINES on agMACHINES.sSYSMACHINES  = sMACHINEID inner join "
        result = result & " agMACHINEGROUPS on agMACHINEGROUPS.sSYSMACHINEGROUPS = sGROUPID"
        rsTypes.Open(result, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        oradp = New OleDb.OleDbDataAdapter(result, myDad.myOleConnection)
        dt = New DataTable("TypesTBL")
        oradp.Fill(dt)
        Hiddentypelist.DataSource = dt

        startSQL = " ( "
        Try
            ' typecount is set before the loop, so an error part way through still counts as
            ' having types, and the clause is closed.
            typecount = rsTypes.RecordCount
            For Tpos = 0 To rsTypes.RecordCount - 1
                startSQL = startSQL + start1 & " (s3STOCKTYPES"
                If Marker = True Then
                    startSQL = startSQL & "_1"
                Else
                End If
                startSQL = startSQL & ".sTYPECODE='" & rsTypes.Fields("TYPE").Value.ToString & "') "
                start1 = " OR "
                rsTypes.MoveNext()
            Next
            rsTypes.Close()
        Catch ex As Exception
        End Try
        If typecount = 0 Then
            startSQL = ""
        Else
            startSQL = startSQL & " )"
        End If
        Return startSQL
    End Function

    ''' <summary>
    ''' Asks for confirmation only when the box reads unchecked as the click is handled: Yes sets it
    ''' checked, No leaves it unchecked. Either way the lists reload unless loadin is True.
    ''' </summary>
    Private Sub cbBatchAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbatchall.Click

        If cbbatchall.Checked = False Then
            If cMsgBox("YES", "NO", "Are you sure", "Batch all colours", True, False) = 1 Then
                cbbatchall.Checked = True
            Else
                cbbatchall.Checked = False
            End If
        End If
        If loadin = False Then
            RefreshList()
            RefreshCutList()
        End If
    End Sub
    ''' <summary>
    ''' Sums the " UNITS" column, whose name starts with a space, over the selected order rows only,
    ''' adding each value into an Integer.
    ''' </summary>
    Private Sub CountUnitsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountUnitsToolStripMenuItem.Click
        Dim unitcount As Integer = 0
        Dim ii As Long = 0
        For ii = 0 To GVorders.RowCount - 1
            If GVorders.IsRowSelected(ii) = True Then
                unitcount += (GVorders.GetRowCellValue(ii, " UNITS"))
            End If
        Next
        cMsgBoxOK("OK", "Total Units =" & unitcount.ToString, "Unit Count", True, True)

    End Sub
    ''' <summary>
    ''' Removes the order number in tbremove from its batch after an access check and a
    ''' confirmation. Stock for each BOM line is returned through RemoveStock, then the BOM and
    ''' batch rows are deleted and the order is set to cnstAMENDOVER and marked not cut.
    ''' </summary>
    Private Sub btRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btremove.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            If cMsgBox("Yes", "No", "Are you sure", "Remove order from batch", True, False) = 1 Then
                If tbremove.Text <> "" Then
                    Dim cmd As New OleDb.OleDbCommand
                    cmd.Connection = myDad.myOleConnection

                    Dim resultcount As Integer = 0
                    Dim sql As String
                    sql = "SELECT COUNT (ORDERID) from s3ORDERBOM where ORDERID=?"
                    cmd.CommandText = sql
                    ' This single parameter is never cleared, so every later statement on cmd, the
                    ' two deletes and both updates, binds its one ? to this same order number.
                    cmd.Parameters.AddWithValue("ORDERID", tbremove.Text)
                    Try
                        ' If the count fails, resultcount stays 0 and the order is reported as not
                        ' in the batch.
                        resultcount = cmd.ExecuteScalar
                    Catch ex As Exception
                    End Try
                    If resultcount > 0 Then
                        ' we have to get order number and item and qty and type
                        sql = "SELECT * FROM s3ORDERBOM WHERE ORDERID=" & CLng(tbremove.Text).ToString
                        Dim rs As New ADODB.Recordset
                        rs.Open(sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                        If rs.RecordCount > 0 Then
                            rs.MoveFirst()
                            Do While rs.EOF = False
                                Try
                                    ' QTY is passed as both of the first two arguments; a failure
                                    ' on one BOM line shows a message and moves on, so the other
                                    ' lines are still processed.
                                    RemoveStock(rs.Fields("QTY").Value, rs.Fields("QTY").Value, rs.Fields("PARTID").Value, rs.Fields("COLORID").Value)
                                Catch ex As Exception
                                    cMsgBoxOK("Ok", "Error on Remove Stock for Order.", "Error", False, False)
                                End Try
                                rs.MoveNext()
                            Loop
                        End If
                        rs.Close()

                        ' BOM rows are deleted only after the stock loop has read all of them
                        ' through the recordset.
                        sql = "DELETE FROM s3ORDERBOM where ORDERID=?"
                        cmd.CommandText = sql
                        Try
                            cmd.ExecuteScalar()
                        Catch ex As Exception
                        End Try
                        sql = "DELETE FROM s3ORDERBATCH where ORDERID=?"
                        cmd.CommandText = sql
                        Try
                            cmd.ExecuteScalar()
                        Catch ex As Exception
                        End Try
                        ' ORDPROGRESS and ORDCUT are set in two separate updates, each with its
                        ' failure ignored, so one can succeed without the other.
                        sql = "UPDATE s3ORDERS set ORDPROGRESS =" & cnstAMENDOVER & " where SYSID=?"
                        cmd.CommandText = sql
                        Try
                            cmd.ExecuteScalar()
                        Catch ex As Exception
                        End Try
                        sql = "UPDATE s3ORDERS set ORDCUT ='False' where SYSID=?"
                        cmd.CommandText = sql
                        Try
                            cmd.ExecuteScalar()
                        Catch ex As Exception
                        End Try
                        tbremove.Text = ""
                        If loadin = False Then
                            RefreshList()
                            RefreshCutList()
                        End If
                    Else
                        tbremove.Text = ""
                        cMsgBoxOK("OK", "Order is not in the current batch list or has already been sent to the saw", "Remove order from batch", True, True)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub tbremove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tbremove.Text = ""
    End Sub
    ''' <summary>
    ''' Copies the "Order No" of the newly focused batch row into tbremove so the remove button acts
    ''' on it; with no selected rows the box is cleared.
    ''' </summary>
    Private Sub GVbatchOrders_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GVbatchOrders.FocusedRowChanged
        If GVbatchOrders.SelectedRowsCount > 0 Then
            tbremove.Text = GVbatchOrders.GetRowCellValue(e.FocusedRowHandle, "Order No")
        Else
            tbremove.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Colours the "Colour" cell in each of the five grids from the row's stored ARGB value, then
    ''' picks black or white text by brightness so the label stays readable.
    ''' </summary>
    Private Sub Generic_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GVorders.RowCellStyle, GVmatList.RowCellStyle, GVcutlist.RowCellStyle, GVmissing.RowCellStyle, GVbatchOrders.RowCellStyle
        Try
            If e.Column.FieldName = "Colour" Then
                ' The first attempt reads cCOL; if anything in this block throws, control falls to
                ' the second block, which reads COLORID instead.
                e.Appearance.BackColor = Color.FromArgb(sender.GetRowCellValue(e.RowHandle, "cCOL"))
                e.Appearance.ForeColor = Color.Black
                Dim backbrightness As Color = e.Appearance.BackColor
                ' GetBrightness is the HSL lightness from 0 to 1. For example, white gives 1.0 and
                ' gets black text, while pure blue (0,0,255) gives (1+0)/2 = 0.5, which is not
                ' above the limit, so it gets white text.
                If backbrightness.GetBrightness > 0.5 Then
                    e.Appearance.ForeColor = Color.Black
                Else
                    e.Appearance.ForeColor = Color.White
                End If
                ' Mixed-colour rows have no single colour, so they get a fixed vertical
                ' DimGray-to-BurlyWood gradient with black text, replacing the colours set above.
                If sender.GetRowCellValue(e.RowHandle, "Colour") = "MIXED COLOURS" Then
                    e.Appearance.BackColor = Color.DimGray
                    e.Appearance.BackColor2 = Color.BurlyWood
                    e.Appearance.GradientMode = Drawing2D.LinearGradientMode.Vertical
                    e.Appearance.ForeColor = Color.Black
                End If
            End If
            ' Leaving here after the first attempt completes means COLORID is read only when the
            ' cCOL path threw.
            Exit Sub
        Catch ex As Exception
        End Try
        Try
            If e.Column.FieldName = "Colour" Then
                e.Appearance.BackColor = Color.FromArgb(sender.GetRowCellValue(e.RowHandle, "COLORID"))
                e.Appearance.ForeColor = Color.Black
                Dim backbrightness As Color = e.Appearance.BackColor
                If backbrightness.GetBrightness > 0.5 Then
                    e.Appearance.ForeColor = Color.Black
                Else
                    e.Appearance.ForeColor = Color.White
                End If
                If sender.GetRowCellValue(e.RowHandle, "Colour") = "MIXED COLOURS" Then
                    e.Appearance.BackColor = Color.DimGray
                    e.Appearance.BackColor2 = Color.BurlyWood
                    e.Appearance.GradientMode = Drawing2D.LinearGradientMode.Vertical
                    e.Appearance.ForeColor = Color.Black
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Data rows, with handles of 0 or more, get a white background; negative handles, which
    ''' DevExpress uses for group and special rows, keep their default look.
    ''' </summary>
    Private Sub Generic_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GVorders.RowStyle, GVmatList.RowStyle, GVcutlist.RowStyle, GVmissing.RowStyle, GVbatchOrders.RowStyle
        If e.RowHandle >= 0 Then
            e.Appearance.BackColor = Color.White
        Else
        End If
    End Sub

    ''' <summary>
    ''' Makes a grid editable only while its CHECK column is focused, so users can tick rows but not
    ''' change other cells; if the view has no CHECK column the error is swallowed and editability
    ''' is left as it was.
    ''' </summary>
    Private Sub Generic_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GVorders.FocusedColumnChanged, GVcutlist.FocusedColumnChanged, GVmissing.FocusedColumnChanged, GVbatchOrders.FocusedColumnChanged
        Try
            If e.FocusedColumn.ColumnHandle = sender.Columns("CHECK").ColumnHandle Then
                sender.OptionsBehavior.Editable = True
            Else
                sender.OptionsBehavior.Editable = False
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs the same removal as the remove button for each ticked batch row, using that row's
    ''' "Order No". tbremove must still be non-empty for the loop to run, and the lists reload after
    ''' the access check even when the user answers No.
    ''' </summary>
    Private Sub RemChecked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemChecked.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            If cMsgBox("Yes", "No", "Are you sure", "Remove order from batch", True, False) = 1 Then
                If tbremove.Text <> "" Then
                    Dim ii As Long = 0
                    For ii = 0 To GVbatchOrders.RowCount - 1
                        If GVbatchOrders.GetRowCellValue(ii, "CHECK") = True Then
                            ' A new command per row means each row's single order-number parameter
                            ' serves all of that row's statements, as in the remove button.
                            Dim cmd As New OleDb.OleDbCommand
                            cmd.Connection = myDad.myOleConnection

                            Dim resultcount As Integer = 0
                            Dim sql As String
                            sql = "SELECT COUNT (ORDERID) from s3ORDERBOM where ORDERID=?"
                            cmd.CommandText = sql
                            cmd.Parameters.AddWithValue("ORDERID", GVbatchOrders.GetRowCellValue(ii, "Order No"))
                            Try
                                resultcount = cmd.ExecuteScalar
                            Catch ex As Exception
                            End Try
                            If resultcount > 0 Then
                                ' we have to get order number and item and qty and type
                                sql = "SELECT * FROM s3ORDERBOM WHERE ORDERID=" & CLng(GVbatchOrders.GetRowCellValue(ii, "Order No")).ToString
                                Dim rs As New ADODB.Recordset
                                rs.Open(sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                                If rs.RecordCount > 0 Then
                                    rs.MoveFirst()
                                    Do While rs.EOF = False
                                        Try
                                            RemoveStock(rs.Fields("QTY").Value, rs.Fields("QTY").Value, rs.Fields("PARTID").Value, rs.Fields("COLORID").Value)
                                        Catch ex As Exception
                                            cMsgBoxOK("Ok", "Error on Remove Stock for Order.", "Error", False, False)
                                        End Try
                                        rs.MoveNext()
                                    Loop
                                End If
                                rs.Close()

                                sql = "DELETE FROM s3ORDERBOM where ORDERID=?"
                                cmd.CommandText = sql
                                Try
                                    cmd.ExecuteScalar()
                                Catch ex As Exception
                                End Try
                                sql = "DELETE FROM s3ORDERBATCH where ORDERID=?"
                                cmd.CommandText = sql
                                Try
                                    cmd.ExecuteScalar()
                                Catch ex As Exception
                                End Try
                                sql = "UPDATE s3ORDERS set ORDPROGRESS =" & cnstAMENDOVER & " where SYSID=?"
                                cmd.CommandText = sql
                                Try
                                    cmd.ExecuteScalar()
                                Catch ex As Exception
                                End Try
                                sql = "UPDATE s3ORDERS set ORDCUT ='False' where SYSID=?"
                                cmd.CommandText = sql
                                Try
                                    cmd.ExecuteScalar()
                                Catch ex As Exception
                                End Try
                                tbremove.Text = ""
                            Else
                                tbremove.Text = ""
                                ' A row whose order is not found in s3ORDERBOM shows this message,
                                ' and the loop carries on with the next ticked row.
                                cMsgBoxOK("OK", "Order is not in the current batch list or has already been sent to the saw", "Remove order from batch", True, True)
                            End If
                        End If
                    Next

                End If
            End If
            ' Reloading happens once after the whole loop, not once per row.
            If loadin = False Then
                RefreshList()
                RefreshCutList()
            End If
        End If
    End Sub

    Private Sub PanelControl1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub
End Class
