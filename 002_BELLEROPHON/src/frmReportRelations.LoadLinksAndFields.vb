' Backs a form for maintaining report relations: table-to-table field links kept in agREPORTLINKS,
' and the report fields that depend on them. On load it fills the link grid, the table pickers and
' the field grid. After that, the per-field loaders fill the grids and combos for whichever row is
' focused in gridviewFields. The class-level iALoop serves as the loop counter in both PopLinks
' and PopParametersForField. The DataTables stay in fields because the grids are bound to them.
Imports ADODB
Imports System.Data.OleDb

Partial Public Class frmReportRelations
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds the empty, typed table that PopLinks fills, and binds it to gridLinks before any rows
    ''' exist. Column names must match the names PopLinks writes to. The Select All columns here are
    ''' named "Select All Table N", while the SQL aliases are "Select All From Table N".
    ''' </summary>
    Private Sub BuildLinkTable()

        myLinkTable = New DataTable
        Dim dcolLinkID As New DataColumn
        dcolLinkID.DataType = System.Type.GetType("System.Int64")
        dcolLinkID.ColumnName = "Link ID"
        dcolLinkID.Caption = "Link ID"
        myLinkTable.Columns.Add(dcolLinkID)

        Dim dcolTable1 As New DataColumn
        dcolTable1.DataType = System.Type.GetType("System.String")
        dcolTable1.ColumnName = "Table 1"
        dcolTable1.Caption = "Table 1"
        myLinkTable.Columns.Add(dcolTable1)

        Dim dcolField1 As New DataColumn
        dcolField1.DataType = System.Type.GetType("System.String")
        dcolField1.ColumnName = "Field 1"
        dcolField1.Caption = "Field 1"
        myLinkTable.Columns.Add(dcolField1)

        Dim dcolTable2 As New DataColumn
        dcolTable2.DataType = System.Type.GetType("System.String")
        dcolTable2.ColumnName = "Table 2"
        dcolTable2.Caption = "Table 2"
        myLinkTable.Columns.Add(dcolTable2)

        Dim dcolField2 As New DataColumn
        dcolField2.DataType = System.Type.GetType("System.String")
        dcolField2.ColumnName = "Field 2"
        dcolField2.Caption = "Field 2"
        myLinkTable.Columns.Add(dcolField2)

        Dim dcolTable1All As New DataColumn
        dcolTable1All.DataType = System.Type.GetType("System.Boolean")
        dcolTable1All.ColumnName = "Select All Table 1"
        dcolTable1All.Caption = "Select All Table 1"
        myLinkTable.Columns.Add(dcolTable1All)

        Dim dcolTable2All As New DataColumn
        dcolTable2All.DataType = System.Type.GetType("System.Boolean")
        dcolTable2All.ColumnName = "Select All Table 2"
        dcolTable2All.Caption = "Select All Table 2"
        myLinkTable.Columns.Add(dcolTable2All)

        ' Link ID is kept in the row for later lookups but is hidden from the user.
        gridLinks.DataSource = myLinkTable

        gridviewLinks.Columns("Link ID").Visible = False

    End Sub

    ''' <summary>
    ''' Rebuilds myLinkTable from a self-join of agREPORTLINKS. Each row that has a partner is shown
    ''' once as a pair, whichever side it is read from.
    ''' </summary>
    Private Sub PopLinks()
        Dim myRS As New Recordset
        Try
            Dim bFound As Boolean
            BuildLinkTable()
            ' Each link row (agREPORTLINKS_1) gives Table 1 and Field 1, and its partner row,
            ' found through iLINKID, gives Table 2 and Field 2. The RIGHT OUTER JOIN keeps link
            ' rows whose iLINKID matches no partner. Link ID is the partner row's SYSREPORTLINKS.
            mySQLString = "SELECT agREPORTLINKS.SYSREPORTLINKS AS [Link ID], agREPORTLINKS_1.sTABLE AS [Table 1], agREPORTLINKS_1.sACTFIELD AS [Field 1], agREPORTLINKS.sTABLE AS [Table 2], agREPORTLINKS.sACTFIELD AS [Field 2], " & _
                          "agREPORTLINKS_1.bSELECTALL AS [Select All From Table 1], agREPORTLINKS.bSELECTALL AS [Select All From Table 2] " & _
                          "FROM  agREPORTLINKS RIGHT OUTER JOIN agREPORTLINKS AS agREPORTLINKS_1 ON agREPORTLINKS.SYSREPORTLINKS = agREPORTLINKS_1.iLINKID"

            ' A keyset cursor is opened so that RecordCount reports a real count, not -1.
            myRS.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                Do While Not myRS.EOF
                    bFound = False
                    iALoop = 0
                    ' A linear scan over the rows kept so far, so the cost grows with the square
                    ' of the link count.
                    Do While iALoop < myLinkTable.Rows.Count And Not bFound
                        ' VB gives And higher precedence than Or, so this tests "same pair in the
                        ' same order" Or "same pair reversed". For example, row 1 (Orders.CustID
                        ' pointing to row 2) and row 2 (Customers.ID pointing to row 1) come back
                        ' as two records, but the second matches the first in reverse and is
                        ' skipped.
                        If myLinkTable.Rows(iALoop).Item("Table 1") = myRS.Fields("Table 1").Value And myLinkTable.Rows(iALoop).Item("Field 1") = myRS.Fields("Field 1").Value And _
                        myLinkTable.Rows(iALoop).Item("Table 2") = myRS.Fields("Table 2").Value And myLinkTable.Rows(iALoop).Item("Field 2") = myRS.Fields("Field 2").Value Or _
                        myLinkTable.Rows(iALoop).Item("Table 2") = myRS.Fields("Table 1").Value And myLinkTable.Rows(iALoop).Item("Field 2") = myRS.Fields("Field 1").Value And _
                        myLinkTable.Rows(iALoop).Item("Table 1") = myRS.Fields("Table 2").Value And myLinkTable.Rows(iALoop).Item("Field 1") = myRS.Fields("Field 2").Value Then
                            bFound = True
                        End If
                        iALoop += 1
                    Loop
                    If Not bFound Then
                        Dim myRow As DataRow = myLinkTable.NewRow
                        myRow("Link ID") = myRS.Fields("Link ID").Value
                        myRow("Table 1") = myRS.Fields("Table 1").Value
                        myRow("Field 1") = myRS.Fields("Field 1").Value
                        myRow("Table 2") = myRS.Fields("Table 2").Value
                        myRow("Field 2") = myRS.Fields("Field 2").Value
                        myRow("Select All Table 1") = myRS.Fields("Select All From Table 1").Value
                        myRow("Select All Table 2") = myRS.Fields("Select All From Table 2").Value
                        myLinkTable.Rows.Add(myRow)
                    End If
                    myRS.MoveNext()
                Loop
            End If
        Catch ex As Exception
            ' Any failure, whether in the query or in a row value, is reported only through a
            ' message box. Rows added before the failure stay in the grid.
            cMsgBoxOK("OK", "There was an error populating the report links", "Error", False, False)
        Finally
            ' Closes the recordset only if Open succeeded, because calling Close on an unopened
            ' recordset raises its own error.
            If (myRS.State And CInt(ObjectStateEnum.adStateOpen)) <> 0 Then myRS.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the three independent sources when the form opens. The per-field grids stay empty
    ''' until a field is chosen.
    ''' </summary>
    Private Sub frmRelations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopLinks()
        popTableList()
        PopFields()
    End Sub

    ''' <summary>
    ''' Loads every report field into myFieldTable and gridFields. The ID and raw table/column
    ''' columns are hidden but stay in the DataRows. Later code reads sTABLE and SYSREPORTFIELDS
    ''' from the focused row.
    ''' </summary>
    Private Sub PopFields()
        Try
            myFieldTable = New DataTable("Fields")
            mySQLString = "SELECT * FROM agREPORTFIELDS"
            Dim da As New OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            da.Fill(myFieldTable)

            gridFields.DataSource = myFieldTable

            gridviewFields.Columns("SYSREPORTFIELDS").Visible = False
            gridviewFields.Columns("sTABLE").Visible = False
            gridviewFields.Columns("sACTFIELD").Visible = False
            gridviewFields.Columns("SYSREPORTFIELDTABLES").Visible = False

        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error populating the fields table", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the links attached to one report field through agREPORTFIELDSDET into
    ''' mySelectedLinksTable. PopParametersForField reads this table afterwards.
    ''' </summary>
    Private Sub PopLinksFromField(ByVal iFieldID As Long)
        Try

            mySelectedLinksTable = New DataTable("Selected Links")

            Dim oleAdapter As OleDbDataAdapter
            Dim s As String = ""
            ' The join runs the opposite way to PopLinks. The row's own table is Table 1, and the
            ' row that its iLINKID names is Table 2. Rows with no partner are dropped by the INNER
            ' JOIN. The WHERE on agREPORTFIELDS keeps only links recorded for this field.
            s = "SELECT agREPORTLINKS.SYSREPORTLINKS, agREPORTLINKS.iLINKID, agREPORTLINKS.sTABLE AS [Table 1], agREPORTLINKS.sACTFIELD AS [Field 1], agREPORTLINKS_1.sTABLE AS [Table 2], " & _
                      "agREPORTLINKS_1.sACTFIELD AS [Field 2], agREPORTLINKS.bSELECTALL AS [Select All From Table 1], agREPORTLINKS_1.bSELECTALL AS [Select All From Table 2] " & _
                      "FROM agREPORTLINKS INNER JOIN agREPORTLINKS AS agREPORTLINKS_1 ON agREPORTLINKS.iLINKID = agREPORTLINKS_1.SYSREPORTLINKS LEFT OUTER JOIN " & _
                      "agREPORTFIELDSDET INNER JOIN agREPORTFIELDS ON agREPORTFIELDSDET.SYSREPORTFIELDS = agREPORTFIELDS.SYSREPORTFIELDS ON agREPORTLINKS.SYSREPORTLINKS = " & _
                      "agREPORTFIELDSDET.SYSREPORTLINKS WHERE agREPORTFIELDS.SYSREPORTFIELDS = " & iFieldID.ToString

            oleAdapter = New OleDbDataAdapter(s, myDad.myOleConnection)
            oleAdapter.Fill(mySelectedLinksTable)

            gridFieldLinks.DataSource = mySelectedLinksTable

            ' SYSREPORTLINKS stays in the data because bttnRemoveFieldLink_Click reads it from the
            ' focused row.
            gridviewFieldLinks.Columns("SYSREPORTLINKS").Visible = False
            gridviewFieldLinks.Columns("iLINKID").Visible = False

        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error populating the links", "Error", False, False)
        End Try

        ' Called after the Try block, so the add-link list is refreshed even when loading the
        ' links failed.
        PopAddLinks()

    End Sub

    ''' <summary>
    ''' Loads the saved filter parameters for one field, resets the parameter editors, and fills
    ''' comboTableParam with every table the field can reach. It depends on mySelectedLinksTable
    ''' already being filled for the same field by PopLinksFromField.
    ''' </summary>
    Private Sub PopParametersForField(ByVal iFieldID As Long)
        Try

            myFieldParametersTable = New DataTable("Field Parameters")

            myExecString = "SELECT * FROM agREPORTFIELDSPARAM WHERE SYSREPORTFIELDS=" & iFieldID.ToString

            Dim oleAdapter As OleDbDataAdapter
            oleAdapter = New OleDbDataAdapter(myExecString, myDad.myOleConnection)
            oleAdapter.Fill(myFieldParametersTable)

            gridFieldParameters.DataSource = myFieldParametersTable

            gridviewFieldParameters.Columns("SYSREPORTFIELDSPARAM").Visible = False
            gridviewFieldParameters.Columns("SYSREPORTFIELDS").Visible = False
            gridviewFieldParameters.Columns("sTABLENAME").Caption = "Table"
            gridviewFieldParameters.Columns("sCOLUMNNAME").Caption = "Column"
            gridviewFieldParameters.Columns("sOPERATION").Caption = "Operation"
            gridviewFieldParameters.Columns("sVALUE").Caption = "Value"
            Dim i As Integer = 0
            Dim bExists As Boolean = False
            comboTableParam.Properties.Items.Clear()
            comboTableParam.SelectedIndex = -1
            comboFieldParam.SelectedIndex = -1
            txtValParam.EditValue = ""
            ' Operation defaults to its first item, while table and field start unselected.
            comboOperationParam.SelectedIndex = 0

            ' The field's own table goes first. For example, with sTABLE Orders and links
            ' Orders–Customers and Customers–Regions, the combo ends up as Orders, Customers,
            ' Regions, each listed once.
            comboTableParam.Properties.Items.Add(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle).Item("sTABLE"))

            For iALoop = 0 To mySelectedLinksTable.Rows.Count - 1
                i = 0
                bExists = False
                ' Both sides of every selected link are checked against the items already added,
                ' so each table name appears only once.
                Do While i < comboTableParam.Properties.Items.Count And Not bExists
                    If comboTableParam.Properties.Items.Item(i) = mySelectedLinksTable.Rows(iALoop).Item("Table 1") Then
                        bExists = True
                    End If
                    i += 1
                Loop
                If Not bExists Then
                    comboTableParam.Properties.Items.Add(mySelectedLinksTable.Rows(iALoop).Item("Table 1"))
                End If

                i = 0
                bExists = False
                Do While i < comboTableParam.Properties.Items.Count And Not bExists
                    If comboTableParam.Properties.Items.Item(i) = mySelectedLinksTable.Rows(iALoop).Item("Table 2") Then
                        bExists = True
                    End If
                    i += 1
                Loop
                If Not bExists Then
                    comboTableParam.Properties.Items.Add(mySelectedLinksTable.Rows(iALoop).Item("Table 2"))
                End If
            Next

        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error populating the field's parameters.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Detaches the focused link from the focused field. Only the agREPORTFIELDSDET row pairing
    ''' them is deleted, and the agREPORTLINKS rows are left alone.
    ''' </summary>
    Private Sub bttnRemoveFieldLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveFieldLink.Click
        Try
            ' Negative row handles mean there is no data row to act on, such as when nothing is
            ' focused, so nothing happens.
            If gridviewFieldLinks.FocusedRowHandle >= 0 Then
                ' The delete runs only when cMsgBox returns 1.
                If cMsgBox("Yes", "No", "Remove selected link along with any further relating links in the chain?", "Remove Link", False, False) = 1 Then

                    Dim iID As Long = gridviewFieldLinks.GetDataRow(gridviewFieldLinks.FocusedRowHandle).Item("SYSREPORTLINKS")

                    myExecString = "DELETE FROM agREPORTFIELDSDET WHERE SYSREPORTFIELDS=" & CLng(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle).Item("SYSREPORTFIELDS")).ToString & " AND SYSREPORTLINKS=" & iID.ToString
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()

                    ' Reloading the field's links also refreshes the add-link list through
                    ' PopAddLinks.
                    PopLinksFromField(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle).Item("SYSREPORTFIELDS"))

                End If
            End If

        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error removing the link.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the three table pickers with the same list of user tables (xtype 'U' in SQL Server's
    ''' sysobjects), sorted by name. Each combo is cleared first so repeated calls do not duplicate
    ''' entries.
    ''' </summary>
    Private Sub popTableList()
        Try
            comboTable1.Properties.Items.Clear()
            comboTable2.Properties.Items.Clear()
            comboFieldTable.Properties.Items.Clear()

            Dim myRS As New Recordset

            mySQLString = "SELECT name FROM sysobjects WHERE (xtype = 'U') ORDER BY name"
            myRS.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                Do While Not myRS.EOF
                    comboTable1.Properties.Items.Add(myRS.Fields("name").Value)
                    comboTable2.Properties.Items.Add(myRS.Fields("name").Value)
                    comboFieldTable.Properties.Items.Add(myRS.Fields("name").Value)
                    myRS.MoveNext()
                Loop
            End If
            myRS.Close()

        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error populating the table list.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the items of the given combo with the column names of one table. The combo is
    ''' passed in so that one routine can serve several pickers.
    ''' </summary>
    Private Sub PopFieldsFromTable(ByVal Table As String, ByVal myCombo As DevExpress.XtraEditors.ComboBoxEdit)
        Try
            myCombo.Properties.Items.Clear()
            ' Single quotes in the table name are doubled so that the name stays inside the SQL
            ' literal. Ordering by colid lists columns in their defined order. An unknown table
            ' makes object_id return NULL, so no rows come back and the combo is left empty.
            Dim s As String = "select name from syscolumns where id = object_id(" & "'" & Replace(Table, "'", "''") & "') order by colid"
            Dim myRS As New ADODB.Recordset
            myRS.Open(s, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                Do While Not myRS.EOF
                    myCombo.Properties.Items.Add(myRS.Fields("name").Value)
                    myRS.MoveNext()
                Loop
            End If
            myRS.Close()
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error populating the fields.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the link panel into save mode by showing the save controls, hiding the add and
    ''' remove panels, and narrowing pnlLink to 262.
    ''' </summary>
    Private Sub bttnAddLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAddLink.Click
        pnlSaveLink.Visible = True
        pnlAddLink.Visible = False
        pnlRemoveLink.Visible = False
        pnlLink.Width = 262
    End Sub

End Class
