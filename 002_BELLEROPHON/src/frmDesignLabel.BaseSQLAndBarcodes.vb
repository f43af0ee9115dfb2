' Manages base SQL and bar code definitions for labels on the label designer form. A radio group
' chooses between label tables (index 0) and stock label bar codes (index 1). popSQLGrid fills the
' base SQL grid for that choice, and clicking, refocusing or changing the row count of that grid
' re-runs the view button handler, which copies the selected row's base SQL into the SQL tool's
' editor. loadSQLParams and the bar code list handler both turn a stored comma list of table names
' into a quoted IN list, query information_schema.columns, and fill the parameter grid and the
' field checklist with "Table.Column" entries.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmDesignLabel
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns a comma-separated, upper-cased list of distinct names in the SQL tool's text that
    ''' begin with S3 or AG, with any ".column" suffix removed. Example: "SELECT ag1.x FROM AG1 JOIN
    ''' s3t" gives the tokens "ag1.x", "AG1" and "s3t". These become AG1, a duplicate AG1 that is
    ''' skipped, and S3T, so the result is "AG1,S3T". It returns "" when no token matches.
    ''' </summary>
    Public Function getSQLTables() As String
        Dim X As Integer
        'go through the SQL Statements and find all tables
        Dim SQLTables As String = ""
        Dim sqlCode As String
        sqlCode = CType(myfrmSQLTool.meSQL, TextEdit).Text
        ' Carriage returns, line feeds and spaces all become commas, so one Split yields every
        ' token. Empty tokens from runs of separators fail the prefix test and are ignored.
        sqlCode = sqlCode.Replace(Chr(13), ",")
        sqlCode = sqlCode.Replace(Chr(10), ",")
        sqlCode = sqlCode.Replace(" ", ",")
        Dim s3GBCodeParts() As String = sqlCode.Split(",")
        Dim seperators(0) As Char
        seperators(0) = " "

        For X = 0 To s3GBCodeParts.Length - 1
            s3GBCodeParts(X) = LTrim(s3GBCodeParts(X))
            ' The prefix test runs on the upper-cased token, so lower-case "ag" and "s3" also
            ' match.
            If s3GBCodeParts(X).ToUpper.StartsWith("S3") Or s3GBCodeParts(X).ToUpper.StartsWith("AG") Then
                If Not s3GBCodeParts(X).Contains(".") Then
                    ' The duplicate check matches whole names in the comma list, so each name is
                    ' added only once.
                    If Not ("," & SQLTables).Contains("," & s3GBCodeParts(X).ToUpper & ",") Then SQLTables = SQLTables + s3GBCodeParts(X).ToUpper + ","
                Else
                    ' For a qualified token, only the text before the first dot is kept, so
                    ' "AG1.col" and "AG1.other" both count as AG1.
                    Dim tempTables As String = s3GBCodeParts(X).Substring(0, s3GBCodeParts(X).IndexOf(".")).ToUpper
                    If Not ("," & SQLTables).Contains("," & tempTables & ",") Then SQLTables = SQLTables + tempTables.ToUpper + ","
                End If
            End If
        Next
        ' Drops the trailing comma left by the loop. It is skipped for an empty result, so
        ' Substring is never given a length of -1.
        If SQLTables <> "" Then SQLTables = SQLTables.Substring(0, SQLTables.Length - 1)
        Return SQLTables
    End Function

    ''' <summary>
    ''' Does nothing unless the SQL tool form exists and a grid row is focused. Index 0 reads
    ''' sBASESQL from AGLABELTABLES by label name and then loads parameter fields for the row's
    ''' SYSLABELTABLES id. Index 1 reads it from AGSTOCKLABELBARCODE by bar code name. The fetched
    ''' text is prefixed with "SELECT TOP(1) * ", and single quotes in the name are doubled so the
    ''' literal stays intact.
    ''' </summary>
    Private Sub btnViewBaseSQL_Click(sender As System.Object, e As EventArgs) Handles btnViewBaseSQL.Click
        If Not myfrmSQLTool Is Nothing Then
            Dim r As DataRow = CType(grdViewBaseSQL, ColumnView).GetDataRow(CType(grdViewBaseSQL, ColumnView).FocusedRowHandle)
            If Not r Is Nothing Then
                If RadioGroup1.SelectedIndex = 0 Then
                    CType(myfrmSQLTool.meSQL, TextEdit).Text = "SELECT TOP(1) * " + s3GBCode.GetText("sBASESQL", "AGLABELTABLES", "SLABELNAME ='" & r("Label Name").ToString.Replace("'", "''") & "'", myDAD)
                    loadSQLParams(r("SYSLABELTABLES"))
                ElseIf RadioGroup1.SelectedIndex = 1 Then
                    CType(myfrmSQLTool.meSQL, TextEdit).Text = "SELECT TOP(1) * " + s3GBCode.GetText("sBASESQL", "AGSTOCKLABELBARCODE", "SBCNAME ='" & r("Bar Code Name").ToString.Replace("'", "''") & "'", myDAD)
                End If
                ' An empty stored base SQL leaves only the prefix or nothing. In that case the
                ' editor, result grid, its columns and the column checklist are cleared, so output
                ' from a previously selected row is not left showing.
                If CType(myfrmSQLTool.meSQL, TextEdit).Text = "SELECT TOP(1) * " Or CType(myfrmSQLTool.meSQL, TextEdit).Text = "" Then
                    CType(myfrmSQLTool.meSQL, TextEdit).Text = ""
                    myfrmSQLTool.gcData.DataSource = Nothing
                    CType(myfrmSQLTool.gvData, GridView).Columns.Clear()
                    CType(myfrmSQLTool.clboxCols, CheckedListBoxControl).Visible = False
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Reads sLabelTables from the row with the given id, in the table chosen by the radio group,
    ''' and quotes each comma-separated name. For example, "AG1,AG2" becomes 'AG1','AG2'. It exits
    ''' early for any other index. The quoted names feed a column query whose result fills
    ''' grdCChooseParams and chFields. It finishes by clearing txtParamName and calling loadParams
    ''' with the id and False.
    ''' </summary>
    Sub loadSQLParams(ByVal labID As Integer)
        chParamFields.Items.Clear()
        Dim sql As String
        If RadioGroup1.SelectedIndex = 0 Then
            sql = "SELECT * FROM AGLABELTABLES WHERE SYSLABELTABLES=" & labID
        ElseIf RadioGroup1.SelectedIndex = 1 Then
            sql = "SELECT * FROM AGSTOCKLABELBARCODE WHERE SYSSTOCKLABELBARCODE=" & labID
        Else
            Exit Sub
        End If

        Dim myOleDbCommand As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand(sql, myDAD.myOleConnection)
        Dim myoleDbReader As System.Data.OleDb.OleDbDataReader = myOleDbCommand.ExecuteReader
        Dim tempTables As String = ""
        Dim sLabelTables() As String
        Dim I As Integer
        Dim gotLine As Boolean = False
        While myoleDbReader.Read
            sLabelTables = myoleDbReader("sLabelTables").ToString.Split(",")
            For I = 0 To sLabelTables.Length - 1
                tempTables = tempTables + "'" & sLabelTables(I).ToString.Replace("'", "''") & "',"
            Next
        End While
        ' The reader is closed here, before the schema query and the second reader use the same
        ' connection.
        myoleDbReader.Close()
        If tempTables <> "" Then
            ' Removes the trailing comma so the IN list is well formed.
            tempTables = tempTables.Substring(0, tempTables.Length - 1)
            'load the rowset with fields only from those tables
            sql = "SELECT TABLE_NAME as [Table Name], COLUMN_NAME as [Column Name], DATA_TYPE as [Data Type] from information_schema.columns where TABLE_NAME in (" & tempTables & ") ORDER BY TABLE_NAME"
            Dim dt As New DataTable
            Dim da As New OleDb.OleDbDataAdapter(sql, myDAD.myOleConnection)
            da.Fill(dt)
            grdCChooseParams.DataSource = dt

            'Load the checkbox list
            Dim cmd As New OleDb.OleDbCommand(sql, myDAD.myOleConnection)
            Dim myoleDR As OleDb.OleDbDataReader = cmd.ExecuteReader
            chFields.Items.Clear()
            chParamFields.Items.Clear()
            While myoleDR.Read
                chFields.Items.Add(myoleDR(0) & "." & myoleDR(1), CheckState.Unchecked)
            End While
            myoleDR.Close()
        End If
        txtParamName.Text = ""
        loadParams(labID, False)
    End Sub

    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        'fill base SQL grid
        popSQLGrid()
    End Sub
    ''' <summary>
    ''' Clears the grid's data and columns first, so columns from the other mode do not linger.
    ''' Index 0 lists labels with both split panels visible, and index 1 lists bar codes with only
    ''' Panel1 shown. The Base SQL column reports 'NO BASE SQL' for both null and empty values.
    ''' </summary>
    Sub popSQLGrid()
        Dim ds As DataTable = New DataTable
        gcBaseSQL.DataSource = Nothing
        CType(grdViewBaseSQL, ColumnView).Columns.Clear()
        Dim sql As String = ""
        If RadioGroup1.SelectedIndex = 0 Then
            sql = "SELECT SYSLABELTABLES, SLABELNAME AS [Label Name], Case WHEN sBASESQL IS NULL then 'NO BASE SQL' when sBASESQL='' then 'NO BASE SQL' else 'HAS BASE SQL' end as [Base SQL] from AGLABELTABLES"
            SplitContainerControl2.PanelVisibility = SplitPanelVisibility.Both
        ElseIf RadioGroup1.SelectedIndex = 1 Then
            sql = "SELECT sysSTOCKLABELBARCODE, SBCNAME AS [Bar Code Name], Case WHEN sBASESQL IS NULL then 'NO BASE SQL' when sBASESQL='' then 'NO BASE SQL' else 'HAS BASE SQL' end as [Base SQL] from AGSTOCKLABELBARCODE"
            SplitContainerControl2.PanelVisibility = SplitPanelVisibility.Panel1
        End If

        If sql <> "" Then
            'Run the SQL
            Dim myOleDbCommand As New OleDb.OleDbCommand(sql, myDAD.myOleConnection)
            Dim myDA As New OleDb.OleDbDataAdapter(sql, myDAD.myOleConnection)
            myDA.Fill(ds)
            gcBaseSQL.DataSource = ds
            ' Column 0 holds the id (SYSLABELTABLES or sysSTOCKLABELBARCODE). It is hidden from
            ' view but stays in the row, so btnViewBaseSQL can still read it. The button is then
            ' clicked so the editor matches the focused row.
            CType(grdViewBaseSQL, ColumnView).Columns(0).Visible = False
            btnViewBaseSQL.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Click, focus change and row-count change all refresh the SQL editor through the same button
    ''' handler.
    ''' </summary>
    Private Sub grdViewBaseSQL_Click(sender As Object, e As System.EventArgs) Handles grdViewBaseSQL.Click
        btnViewBaseSQL.PerformClick()
    End Sub

    Private Sub grdViewBaseSQL_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles grdViewBaseSQL.FocusedRowChanged
        btnViewBaseSQL.PerformClick()
    End Sub

    Private Sub grdViewBaseSQL_RowCountChanged(sender As Object, e As System.EventArgs) Handles grdViewBaseSQL.RowCountChanged
        btnViewBaseSQL.PerformClick()
    End Sub

    ''' <summary>
    ''' Runs on click or selection change, and only when an item is selected. It looks up the bar
    ''' code by name through a positional parameter and calls getBCForms with its id. It then shows
    ''' the name, formula and show-value flag, and builds the quoted table list from sLabelTables in
    ''' the same way loadSQLParams does.
    ''' </summary>
    Private Sub lbBarCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbBarCodes.SelectedIndexChanged, lbBarCodes.Click
        sender.Focus()
        If lbBarCodes.ItemCount > 0 And lbBarCodes.SelectedIndex > -1 Then
            btnSaveBC.Enabled = True

            Dim myOleDbCommand As New OleDb.OleDbCommand
            Dim BCFormula As String = ""
            Dim X As Integer = 0
            Dim sql As String = "SELECT TOP(1)* FROM AGSTOCKLABELBARCODE WHERE SBCNAME = ?"

            Dim cmd As New OleDb.OleDbCommand(sql, myDAD.myOleConnection)
            cmd.Parameters.AddWithValue("@SBCNAME", Convert.ToString(lbBarCodes.SelectedValue))
            Dim mydr As OleDb.OleDbDataReader = cmd.ExecuteReader
            Dim sLabelTables() As String
            Dim tempTables As String = ""
            While mydr.Read
                getBCForms(mydr("sysSTOCKLABELBARCODE"))
                sLabelTables = mydr("sLabelTables").ToString.Split(",")
                For X = 0 To sLabelTables.Length - 1
                    tempTables = tempTables + "'" & sLabelTables(X).ToString.Replace("'", "''") & "',"
                Next


                txtBCName.Text = mydr("sBCName")
                ' The formula is read by position, as the third column of the SELECT * row, not by
                ' name.
                BCFormula = FixNull(mydr(2))
                ' The stored comma list is shown space-separated, so "A,B,C" becomes "A B C " and
                ' the trim below gives "A B C". An empty formula still splits into one empty part,
                ' giving " ", which trims to "".
                Dim fieldsParts() As String = CStr(BCFormula).Split(",")
                BCFormula = ""
                For X = 0 To fieldsParts.Length - 1
                    BCFormula = BCFormula + fieldsParts(X) + " "
                Next

                BCFormula = BCFormula.Substring(0, BCFormula.Length - 1)

                txtBCFormula.Text = CheckString(BCFormula)
                txtBCFormula.Visible = True
                chShowValue.Checked = FixNullBool(mydr("bShowValue"))
            End While
            mydr.Close()

            If tempTables <> "" Then
                tempTables = tempTables.Substring(0, tempTables.Length - 1)
                'load the rowset with fields only from those tables
                sql = "SELECT TABLE_NAME as [Table Name], COLUMN_NAME as [Column Name], DATA_TYPE as [Data Type] from information_schema.columns where TABLE_NAME in (" & tempTables & ") ORDER BY TABLE_NAME"
                Dim dt As New DataTable
                Dim da As New OleDb.OleDbDataAdapter(sql, myDAD.myOleConnection)
                da.Fill(dt)
                grdCChooseParams.DataSource = dt

                'Load the checkbox list


                cmd.Parameters.Clear()
                cmd.CommandText = sql
                mydr = cmd.ExecuteReader
                chFields.Items.Clear()
                chParamFields.Items.Clear()

                While mydr.Read
                    chFields.Items.Add(mydr(0) & "." & mydr(1), CheckState.Unchecked)
                End While
                mydr.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a bar code name. The formula text is split on spaces, empty pieces from repeated
    ''' spaces are dropped, and the rest are joined with commas, which reverses the display format.
    ''' For example, "A  B" is stored as "A,B". The row gets a new id from GetNewSeed, the current
    ''' labelID, and bShowValue as the text "True" or "False". On success the list is reloaded
    ''' through loadLB; on failure the exception text is shown.
    ''' </summary>
    Private Sub btnNewBC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewBC.Click
        sender.Focus()
        Dim myOleDbCommand As New OleDb.OleDbCommand
        Dim BCFormula As String = ""
        Dim X As Integer = 0
        myOleDbCommand.Connection = myDAD.myOleConnection
        If txtBCName.Text <> "" Then
            Dim fieldsParts() As String = txtBCFormula.Text.Split(" ")
            For X = 0 To fieldsParts.Length - 1
                If fieldsParts(X).Length <> 0 Then BCFormula = BCFormula + fieldsParts(X) + ","
            Next
            If BCFormula <> "" Then BCFormula = BCFormula.Substring(0, BCFormula.Length - 1)
            myOleDbCommand.CommandText = "INSERT INTO AGSTOCKLABELBARCODE(SYSSTOCKLABELBARCODE, SBCNAME, SBCFORMULA,SYSLABELTABLES,bShowValue) VALUES (" & GetNewSeed(myDAD) & ",'" & CheckString(txtBCName.Text) & "','" & CheckString(BCFormula) & "'," & labelID & ",'" & chShowValue.Checked.ToString & "')"
            Try
                myOleDbCommand.ExecuteScalar()
                loadLB()
            Catch ex As Exception
                cMsgBoxOK("OK", ex.ToString, "Error Saving Bar Code", True, True)
            End Try
            If BCFormula = "" Then
                cMsgBoxOK("OK", "The bar code has been added with no formula, if you want to add fields to the bar code you'll need to add base SQL in the SQL tab.", "Base SQL Needed", True, True)
            End If
        Else
            cMsgBoxOK("OK", "You haven't entered a name for the barcode.", "Bar Code Name Needed", True, True)
        End If
    End Sub
End Class
