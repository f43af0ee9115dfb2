' Rebuilds the report designer's DataSet from agREPORTFIELDS. Each field row is grouped into one
' DataTable per source table, and every field is listed in a parameter grid. Most of the shared
' state lives in class fields: arrTables, myReportSet, myReportTables, myFieldParamTable,
' myConstraintFieldTable and arrConstraintIDs. PopFields has to run before
' GetFieldFromFriendlyName, because it is what fills arrTables. The remaining helpers toggle the
' running-total editors, append numbered copies of tables and fields for a link-conflict pattern,
' and rename constraint rows to suffixed table names.
Imports DevExpress.Utils
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports ADODB
Imports System.Data.OleDb

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

#Region "Sub Populate/Refresh Field Menu"

    ''' <summary>
    ''' Discards the previous DataSet and array contents and builds a fresh set of tables. Each
    ''' table is keyed by an Int32 "#" column. One DataTable is created per distinct sTABLE, holding
    ''' one Object column per distinct sFRFIELD. Any failure shows a message and leaves whatever was
    ''' built up to that point in the fields.
    ''' </summary>
    Private Sub PopFields()

        'Replace the fields table with a fresh one from agREPORTFIELDS
        Dim partfieldRS As Recordset = Nothing
        Try
            ' A new DataSet1 replaces the old one, so tables and relations from an earlier call
            ' are not carried over.
            myReportSet = New DataSet1

            arrFormulaeView.Clear()
            arrFormulae.Clear()
            arrReportTotals.Clear()

            myReportTotals = New DataTable("Running Totals")
            myReportFormulas = New DataTable("Formulae")
            myReportStatic = New DataTable("Static Parameters")
            myReportMain = New DataTable("Report Data")
            Dim col As DataColumn
            col = New DataColumn
            col.DataType = Type.GetType("System.Int32")
            col.Caption = "#"
            col.ColumnName = "#"
            ' "#" is the key column that every relation below links on, so each table in the set
            ' gets one with the same Int32 type.
            myReportMain.Columns.Add(col)

            myReportFormulas.Rows.Clear()
            myReportFormulas.Constraints.Clear()
            myReportFormulas.Columns.Clear()
            Dim Formulacol As DataColumn
            Formulacol = New DataColumn
            Formulacol.DataType = Type.GetType("System.Int32")
            Formulacol.Caption = "#"
            Formulacol.ColumnName = "#"
            myReportFormulas.Columns.Add(Formulacol)

            myReportTotals.Rows.Clear()
            myReportTotals.Constraints.Clear()
            myReportTotals.Columns.Clear()
            Dim col1 As DataColumn
            col1 = New DataColumn
            col1.DataType = Type.GetType("System.Int32")
            col1.Caption = "#"
            col1.ColumnName = "#"
            myReportTotals.Columns.Add(col1)

            myReportStatic.Rows.Clear()
            myReportStatic.Constraints.Clear()
            myReportStatic.Columns.Clear()
            Dim col2 As DataColumn
            col2 = New DataColumn
            col2.DataType = Type.GetType("System.Int32")
            col2.Caption = "#"
            col2.ColumnName = "#"
            myReportStatic.Columns.Add(col2)

            ' All tables must belong to the same DataSet before Relations.Add can link their
            ' columns.
            myReportSet.Tables.Add(myReportTotals)
            myReportSet.Tables.Add(myReportFormulas)
            myReportSet.Tables.Add(myReportMain)
            myReportSet.Tables.Add(myReportStatic)
            myReportSet.Relations.Clear()

            myReportTables = New DataTable("Fields")

            Dim colRepTables As DataColumn

            colRepTables = New DataColumn
            colRepTables.DataType = Type.GetType("System.Int32")
            colRepTables.Caption = "#"
            colRepTables.ColumnName = "#"
            myReportTables.Columns.Add(colRepTables)
            arrTables.Clear()

            myReportSet.Tables.Add(myReportTables)

            ' This table is filled from the query but never added to myReportSet, which already
            ' holds a table named "Fields".
            myFieldTable = New DataTable("Fields")
            ' myReportMain."#" is the parent of four relations. By default, Relations.Add also
            ' creates a unique constraint on the parent column and a foreign key on each child
            ' "#".
            myReportSet.Relations.Add("Relation Fields", myReportMain.Columns("#"), myReportTables.Columns("#"))

            myReportSet.Relations.Add("Relation Running Totals ", myReportMain.Columns("#"), myReportTotals.Columns("#"))

            myReportSet.Relations.Add("Relation Formulae ", myReportMain.Columns("#"), myReportFormulas.Columns("#"))

            myReportSet.Relations.Add("Relation Static ", myReportMain.Columns("#"), myReportStatic.Columns("#"))

            'Create paramter fields that dont alter name
            myFieldParamTable = New DataTable("Parameter Fields")
            ' The parameter table holds one row per column created below: Table holds sTABLE, "Act
            ' Field" holds sACTFIELD and "Field" holds the friendly name sFRFIELD.
            Dim colPhotoID As DataColumn
            colPhotoID = New DataColumn
            colPhotoID.ColumnName = "Table"
            colPhotoID.Caption = "Table"
            colPhotoID.DataType = Type.GetType("System.String")
            myFieldParamTable.Columns.Add(colPhotoID)

            colPhotoID = New DataColumn
            colPhotoID.ColumnName = "Act Field"
            colPhotoID.Caption = "Act Field"
            colPhotoID.DataType = Type.GetType("System.String")
            myFieldParamTable.Columns.Add(colPhotoID)

            colPhotoID = New DataColumn
            colPhotoID.ColumnName = "Field"
            colPhotoID.Caption = "Field"
            colPhotoID.DataType = Type.GetType("System.String")
            myFieldParamTable.Columns.Add(colPhotoID)

            Dim myAdapter As OleDbDataAdapter
            Dim col7 As DataColumn = Nothing
            ' The same query string feeds both the OleDb fill of myFieldTable and the ADO
            ' recordset opened further down.
            mySQLString = "SELECT * FROM agREPORTFIELDS"
            myAdapter = New OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            myAdapter.Fill(myFieldTable)

            'Create seperate datatables for pre-defined linked fields
            Dim bFirst As Boolean
            Dim bTableYes As Boolean
            bFirst = False
            Dim i As Integer
            Dim j As Integer
            partfieldRS = New Recordset
            ' A keyset cursor is used so that RecordCount returns a real count; a forward-only
            ' cursor would report -1.
            partfieldRS.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            ' An empty agREPORTFIELDS skips the loop, leaving only the fixed tables and an empty
            ' parameter grid.
            If partfieldRS.RecordCount > 0 Then
                partfieldRS.MoveFirst()
                While Not partfieldRS.EOF

                    'Step 1:
                    'Go through the field collection and check if the table exists there is a field that matches with that table.
                    'Set bTableYes flag 
                    'Then Set bFieldYes flag
                    'If tableYes = True then look for field
                    'If fieldYes = false then add field to table

                    bTableYes = False


                    ' Looks for an already-created table whose name equals this row's sTABLE.
                    ' Inside that table, bFirst is reused to mean that the field column already
                    ' exists.
                    For i = 0 To arrTables.Count - 1
                        Dim partTable As DataTable
                        partTable = CType(arrTables(i), DataTable)

                        If partTable.TableName = partfieldRS.Fields("sTABLE").Value Then
                            bTableYes = True
                            bFirst = False
                            For j = 0 To partTable.Columns.Count - 1
                                If partTable.Columns(j).ColumnName = partfieldRS.Fields("sFRFIELD").Value Then
                                    bFirst = True
                                End If
                            Next j
                            ' A column and a parameter row are added only when the field is new to
                            ' this table. For example, rows (Customer, Name), (Customer, Name),
                            ' (Customer, City) give table Customer with columns Name, #, City and
                            ' two parameter rows.
                            If bFirst = False Then
                                col7 = New DataColumn
                                col7.ColumnName = partfieldRS.Fields("sFRFIELD").Value
                                col7.Caption = partfieldRS.Fields("sACTFIELD").Value
                                ' Object typing lets the column hold values of any type.
                                col7.DataType = Type.GetType("System.Object")

                                partTable.Columns.Add(col7)

                                Dim Param As DataRow

                                Param = myFieldParamTable.NewRow

                                Param("Table") = partfieldRS.Fields("sTABLE").Value
                                Param("Act Field") = partfieldRS.Fields("sACTFIELD").Value
                                Param("Field") = partfieldRS.Fields("sFRFIELD").Value

                                myFieldParamTable.Rows.Add(Param)

                            End If
                        End If

                    Next i

                    ' First row for this sTABLE: a new table is created with the field column
                    ' first and "#" second.
                    If bTableYes = False Then

                        Dim partTable As DataTable
                        partTable = New DataTable(partfieldRS.Fields("sTABLE").Value)

                        col7 = New DataColumn
                        col7.ColumnName = partfieldRS.Fields("sFRFIELD").Value
                        col7.Caption = partfieldRS.Fields("sACTFIELD").Value
                        col7.DataType = Type.GetType("System.Object")


                        partTable.Columns.Add(col7)

                        Dim Param As DataRow

                        Param = myFieldParamTable.NewRow

                        Param("Table") = partfieldRS.Fields("sTABLE").Value
                        Param("Act Field") = partfieldRS.Fields("sACTFIELD").Value
                        Param("Field") = partfieldRS.Fields("sFRFIELD").Value

                        myFieldParamTable.Rows.Add(Param)

                        Dim colRepTable As DataColumn

                        colRepTable = New DataColumn
                        colRepTable.ColumnName = "#"
                        colRepTable.DataType = Type.GetType("System.Int32")
                        partTable.Columns.Add(colRepTable)
                        ' The table goes into both arrTables and the DataSet; on later rows,
                        ' arrTables is what the name check above searches.
                        arrTables.Add(partTable)
                        myReportSet.Tables.Add(partTable)

                        colRepTable = New DataColumn
                        ' myReportTables gains one column per source table, named after that
                        ' table.
                        colRepTable.ColumnName = partfieldRS.Fields("sTABLE").Value
                        colRepTable.DataType = Type.GetType("System.Object")
                        myReportTables.Columns.Add(colRepTable)


                        ' The relation name is "Relation " plus the table name. It makes
                        ' myReportTables."#" the parent of the new table's "#".
                        myReportSet.Relations.Add("Relation " + partfieldRS.Fields("sTABLE").Value, myReportTables.Columns("#"), partTable.Columns("#"))
                    End If
                    partfieldRS.MoveNext()

                End While
            End If
            ' If an exception is thrown, this Close is skipped and the Catch closes the recordset.
            partfieldRS.Close()
            ' Binding happens only after the loop, so the grid shows the complete parameter list.
            gridParamFields.DataSource = myFieldParamTable
            ' The group count of 1 makes the first sort entry, Table, a grouping column, with
            ' Field sorted inside each group.
            gridViewParamFields.SortInfo.ClearAndAddRange(New GridColumnSortInfo() {New GridColumnSortInfo(gridViewParamFields.Columns("Table"), DevExpress.Data.ColumnSortOrder.Ascending), New GridColumnSortInfo(gridViewParamFields.Columns("Field"), DevExpress.Data.ColumnSortOrder.Ascending)}, 1)
            ' "Act Field" is hidden from view but remains in the bound table.
            gridViewParamFields.Columns("Act Field").Visible = False
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error populating the data.", "Error", False, False)
            ' The recordset is closed only if it was created and is still open.
            If partfieldRS IsNot Nothing AndAlso partfieldRS.State <> CInt(ObjectStateEnum.adStateClosed) Then
                partfieldRS.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Tests sTable against the "Table Name" value of each row in myReportTables.
    ''' </summary>
    Private Sub AddTable(ByVal sTable As String)
        Dim i As Int32 = 0
        Dim found As Boolean
        found = False

        ' Every row is checked without stopping early, so found ends up True if any row matches.
        For i = 0 To myReportTables.Rows.Count - 1
            If myReportTables.Rows(i)("Table Name") = sTable Then
                found = True
            End If
        Next i

        If found = False Then
        End If

    End Sub
#End Region

#Region "Set/GetFunctions"

#End Region

#Region "Sub Functions, General Lay Out"

    ''' <summary>
    ''' A True bReadOnly puts the totals area into view mode: the editors are locked, Add and Cancel
    ''' are hidden, and pnlTotalAdd and gridTotals are available. False reverses all of these for
    ''' edit mode.
    ''' </summary>
    Private Sub SetTotalEdit(ByVal bReadOnly As Boolean)

        'Toggle the read/edit functionality for 3 different parts of the form.
        'The left is the panel where the user can either view the entry or edit it in total
        lookupTotal.Properties.ReadOnly = bReadOnly
        comboTotal.Properties.ReadOnly = bReadOnly
        comboboxTotalType.Properties.ReadOnly = bReadOnly


        'Wheras the right panel functionality are only controlled partly here (has second mechnism for
        ' toggling which funcitonality can be visibile:
        comboTotResetType.Properties.ReadOnly = bReadOnly
        comboTotEvalType.Properties.ReadOnly = bReadOnly
        comboGroupTotEval.Properties.ReadOnly = bReadOnly
        comboGroupTotReset.Properties.ReadOnly = bReadOnly
        lookupFieldTotEval.Properties.ReadOnly = bReadOnly
        lookupFieldTotReset.Properties.ReadOnly = bReadOnly
        bttnEditEval.Properties.ReadOnly = bReadOnly
        ' The first embedded button's Enabled state is toggled together with ReadOnly.
        bttnEditEval.Properties.Buttons(0).Enabled = Not bReadOnly
        bttnEditReset.Properties.ReadOnly = bReadOnly
        bttnEditReset.Properties.Buttons(0).Enabled = Not bReadOnly

        'The add or cancel buttons are also toggled and also extra second mechnism within the Add/Totoal which sets the panel
        'active or not (gridTotals and pnlTotalAdd)
        bttnAddTotal.Visible = Not (bReadOnly)
        bttnTotalCancel.Visible = Not (bReadOnly)
        ' These two are set to the inverse of the Add/Cancel buttons, so the grid and the add
        ' panel are usable only while not editing.
        pnlTotalAdd.Visible = bReadOnly
        gridTotals.Enabled = bReadOnly

    End Sub

    ''' <summary>
    ''' Searches arrTables in order and takes the first table whose columns contain sFrField. The
    ''' column's Caption becomes ActName and the table name becomes Table.
    ''' </summary>
    Private Function GetFieldFromFriendlyName(ByVal sFrField As String) As Field

        'Go through the tables until name is found in columns

        'Get field
        Dim i As Int32 = 0
        Dim curField As New Field
        ' The loop ends once Table is set, so a name found in several tables resolves to the
        ' earliest one. If no table matches, the returned Field has none of its members set by
        ' this method.
        While i <= arrTables.Count - 1 And curField.Table Is Nothing
            If CType(arrTables(i), DataTable).Columns.Contains(sFrField) Then
                curField.Name = sFrField
                curField.ActName = CType(arrTables(i), DataTable).Columns(sFrField).Caption
                curField.Table = CType(arrTables(i), DataTable).TableName
            End If
            i += 1
        End While

        Return curField
    End Function

    ''' <summary>
    ''' Appends incremented copies to the caller's lists, which are mutated in place and also
    ''' returned. The parameter arrTables hides the class field of the same name.
    ''' </summary>
    Public Function IncrementTables(ByVal iPatternID As Int64, ByVal arrFields As ArrayList, ByVal arrTables As ArrayList) As Array

        'Per enterd Pattern go through and compare tables, then increment by _number
        Dim sSQL As String
        ' iPatternID is numeric, so its ToString places only digits into the SQL text.
        sSQL = "SELECT agREPORTLINKS.sTABLE, agREPORTLINKS.sACTFIELD FROM agLINKCONFLICTSDET INNER JOIN agREPORTLINKS ON agLINKCONFLICTSDET.iLINKID=agREPORTLINKS.SYSREPORTLINKS WHERE agLINKCONFLICTSDET.iCONFLICTID=" & iPatternID.ToString

        Dim i As Int32 = 0
        Dim j As Int32 = 0

        Dim arrTablesIncrement As New ArrayList
        Dim arrFieldsIncrement As New ArrayList

        Dim CustomerRS As Recordset
        CustomerRS = New Recordset
        CustomerRS.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If CustomerRS.RecordCount > 0 Then
            CustomerRS.MoveFirst()
            While Not CustomerRS.EOF
                For i = 0 To arrTables.Count - 1
                    Dim sSplit As Array
                    ' Each entry must look like Base_N with an integer N. An entry with no
                    ' underscore, or with a non-numeric second part, throws at the index or at
                    ' CInt.
                    sSplit = arrTables(i).ToString.Split("_")
                    If sSplit(0) = CustomerRS.Fields("sTABLE").Value Then
                        ' Worked example: entry "Customer_1" matches link table "Customer" and
                        ' produces "Customer_2".
                        arrTablesIncrement.Add(sSplit(0) + "_" + (CInt(sSplit(1)) + 1).ToString)
                        For j = 0 To arrFields.Count - 1
                            Dim Field As PrintField = CType(arrFields(j), PrintField)
                            ' Fields are matched on the unsuffixed link table name. A PrintField
                            ' with Table "Customer" and Name "Name" yields a copy with Table
                            ' "Customer_2" and Name "Name_2", keeping the same ActName.
                            If Field.Table = CustomerRS.Fields("sTABLE").Value Then
                                Dim postField As New PrintField
                                postField.Table = sSplit(0) + "_" + (CInt(sSplit(1)) + 1).ToString
                                postField.ActName = Field.ActName
                                postField.Name = Field.Name & "_" & (CInt(sSplit(1)) + 1).ToString
                                arrFieldsIncrement.Add(postField)
                            End If
                        Next
                    End If
                Next
                CustomerRS.MoveNext()
            End While
        End If
        CustomerRS.Close()

        ' New entries are collected first and appended only after the recordset loop, so copies
        ' made in this call are not matched again.
        For i = 0 To arrTablesIncrement.Count - 1
            arrTables.Add(arrTablesIncrement(i))
        Next
        For i = 0 To arrFieldsIncrement.Count - 1
            arrFields.Add(arrFieldsIncrement(i))
        Next

        ' The array has three slots; only slots 0 (fields) and 1 (tables) are filled, both holding
        ' the same ArrayList objects that were passed in.
        Dim arrReturn(2) As ArrayList
        arrReturn(0) = arrFields
        arrReturn(1) = arrTables

        Return arrReturn

    End Function

    ''' <summary>
    ''' Changes at most one row of myConstraintFieldTable per call. The first row whose Table equals
    ''' the base name of sTable1 or sTable2 (the text before the first "_") and whose Formula ID
    ''' appears in arrConstraintIDs gets the full suffixed name.
    ''' </summary>
    Private Sub SetConstraintRowTables(ByVal sTable1 As String, ByVal sTable2 As String)

        Dim i As Int32 = 0
        Dim k As Int32 = 0
        Dim setFlag As Boolean

        setFlag = False

        'When user selects a join first or second level and then sets a table on the highest point check whether first in a pair
        'or whether second in pair
        While i < myConstraintFieldTable.Rows.Count And setFlag = False
            Dim ConstRow As DataRow = myConstraintFieldTable.Rows(i)
            ' For example, sTable1 "Orders_2" has base "Orders", so a row with Table "Orders" and
            ' a listed Formula ID becomes "Orders_2". A row that already has a suffix no longer
            ' matches.
            If ConstRow("Table") = Split(sTable1, "_")(0) Then
                k = 0
                While k < arrConstraintIDs.Count And setFlag = False
                    If arrConstraintIDs(k) = ConstRow("Formula ID") Then
                        setFlag = True
                        ConstRow("Table") = sTable1
                    End If
                    k += 1
                End While
            ElseIf ConstRow("Table") = Split(sTable2, "_")(0) Then
                k = 0
                ' A row whose base matches but whose Formula ID is not listed leaves setFlag
                ' False, and the outer loop moves on to the next row.
                While k < arrConstraintIDs.Count And setFlag = False
                    If arrConstraintIDs(k) = ConstRow("Formula ID") Then
                        setFlag = True
                        ConstRow("Table") = sTable2
                    End If
                    k += 1
                End While
            End If
            i += 1
        End While

    End Sub
#End Region

End Class
