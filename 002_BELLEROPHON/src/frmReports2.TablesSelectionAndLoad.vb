' Builds the in-memory tables behind the report designer's selection, totals and formula grids,
' loads a report's stored selection criteria into them, and writes them back on save. On form load
' the lookups are bound and BuildTables resets every table schema. OpenReportSelection then fills
' the constraint table with one row per selected field and the selection table with one row per
' condition, linking the two by a running Formula ID. SaveReportSelection deletes the report's
' stored selection rows and reinserts them from those two tables, and SaveClose runs it among the
' other save steps. Two failure flags carry errors between these methods, so a partly loaded
' selection is not written back and a failed selection save is not reported as a success.
Imports DevExpress.XtraReports.UserDesigner

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by OpenReportSelection when reading the stored selection throws. While it is True,
    ''' SaveReportSelection refuses to run its delete-and-reinsert, because the grids would hold
    ''' only part of the stored criteria.
    ''' </summary>
    Private blnSelectionLoadFailed As Boolean
    ''' <summary>
    ''' Set by SaveReportSelection on any error, including its refusal after a failed load, and
    ''' reset at the start of each save. SaveClose reads it to decide whether to mark the designer
    ''' saved and show the success message.
    ''' </summary>
    Private blnSelectionSaveFailed As Boolean

#Region "Report Designer"
    ''' <summary>
    ''' Rebuilds the schema of every working table from scratch and rebinds the grids, so calling it
    ''' again discards all loaded rows. The constraint table's Formula ID is a String while the
    ''' selection table's is Int32, and SaveReportSelection matches rows of the two tables on that
    ''' value.
    ''' </summary>
    Private Sub BuildTables()
        Dim NewColumn As DataColumn


        'Build The Report Selection Dataset
        'Clear all rows and columns
        mySelectTable.Clear()
        ' Rows are cleared before columns, so each table comes out empty with only the schema
        ' added below.
        mySelectTable.Columns.Clear()

        'Formula ID
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.Int32")
        NewColumn.ColumnName = "Formula ID"
        NewColumn.Caption = "Formula ID"
        mySelectTable.Columns.Add(NewColumn)

        'Field Name
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Subject Field"
        NewColumn.Caption = "Field"
        mySelectTable.Columns.Add(NewColumn)

        'Operation
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Operation"
        NewColumn.Caption = "Operation"
        mySelectTable.Columns.Add(NewColumn)

        'Value
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Value"
        NewColumn.Caption = "Value"
        mySelectTable.Columns.Add(NewColumn)

        'Build the FieldSelection Dataset
        'Clear all rows and columns
        myConstraintFieldTable.Clear()
        myConstraintFieldTable.Columns.Clear()

        'Formula ID
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Formula ID"
        NewColumn.Caption = "Formula ID"
        myConstraintFieldTable.Columns.Add(NewColumn)

        'Field Name
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Field"
        NewColumn.Caption = "Field"
        myConstraintFieldTable.Columns.Add(NewColumn)

        'Actual Field Name
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Act Field"
        NewColumn.Caption = "Act Field"
        myConstraintFieldTable.Columns.Add(NewColumn)

        'Field Table
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Table"
        NewColumn.Caption = "Table"
        myConstraintFieldTable.Columns.Add(NewColumn)

        'Operation
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Operation"
        NewColumn.Caption = "Operation"
        myConstraintFieldTable.Columns.Add(NewColumn)

        'Link the field view to the neccessary table
        gridSelection.DataSource = myConstraintFieldTable
        'Hide the extra columns
        gridviewSelection.Columns("Act Field").Visible = False
        ' Hiding columns by name relies on the grid view having created its columns from the newly
        ' bound table, so these lines must follow the DataSource assignment. The hidden columns
        ' still travel with each row and are written out by SaveReportSelection.
        gridviewSelection.Columns("Table").Visible = False

        'Build the Total Dataset
        'Clear all rows and columns
        myTotalTable.Clear()
        myTotalTable.Columns.Clear()

        'Type Name
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Total ID"
        NewColumn.Caption = "Total ID"
        myTotalTable.Columns.Add(NewColumn)

        'Value ID 
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.Int64")
        NewColumn.ColumnName = "Value ID"
        NewColumn.Caption = "Value ID"
        myTotalTable.Columns.Add(NewColumn)

        'Type
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Type"
        NewColumn.Caption = "Type"
        myTotalTable.Columns.Add(NewColumn)

        'Value
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Value Type"
        NewColumn.Caption = "Value Type"
        myTotalTable.Columns.Add(NewColumn)

        'Value Name
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Value Name"
        NewColumn.Caption = "Value Name"
        myTotalTable.Columns.Add(NewColumn)

        'Link the total view to the neccessary table
        gridTotals.DataSource = myTotalTable
        'Hide the unnecessary columns
        gridviewTotals.Columns("Value ID").Visible = False
        ' Only Type, Value Type and Value Name stay visible in the totals grid.
        gridviewTotals.Columns("Total ID").Visible = False

        'Build Formulae Datasets
        myFormulaTable.Clear()
        ' myFormulaTable and myFormulaViewTable get the same three columns (ID, Formula, Type) in
        ' step, but only the view table is bound to a grid.
        myFormulaTable.Columns.Clear()
        myFormulaViewTable.Clear()
        myFormulaViewTable.Columns.Clear()

        'Type Name
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.Int64")
        NewColumn.ColumnName = "ID"
        NewColumn.Caption = "ID"
        myFormulaTable.Columns.Add(NewColumn)

        'Type Name
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.Int64")
        NewColumn.ColumnName = "ID"
        NewColumn.Caption = "ID"
        myFormulaViewTable.Columns.Add(NewColumn)

        'Type Name
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Formula"
        NewColumn.Caption = "Formula"
        myFormulaTable.Columns.Add(NewColumn)

        'Type Name
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Formula"
        NewColumn.Caption = "Formula"
        myFormulaViewTable.Columns.Add(NewColumn)

        'TOtal Type
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Type"
        NewColumn.Caption = "Type"
        myFormulaTable.Columns.Add(NewColumn)

        'Total Type
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Type"
        NewColumn.Caption = "Type"
        myFormulaViewTable.Columns.Add(NewColumn)

        'Link the total view to the neccessary table
        gridFormulae.DataSource = myFormulaViewTable
        'Hide the unnecessary columns
        gridviewFormulae.Columns("ID").Visible = False

        'Build the Formula Detail Expanded Information Dataset
        'Clear all rows and columns
        myFormulaDetailTable.Clear()
        myFormulaDetailTable.Columns.Clear()

        'Type Name
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Detail"
        NewColumn.Caption = "Detail"
        myFormulaDetailTable.Columns.Add(NewColumn)

        'Link the total view to the neccessary table
        gridFormulaDetail.DataSource = myFormulaDetailTable
        ' The Detail column is edited through repoButtonEditFormula rather than the grid's default
        ' editor.
        gridviewFormulaDetail.Columns("Detail").ColumnEdit = repoButtonEditFormula

        'Build the where save table
        myWhereSaveTable.Clear()
        ' The where save table gets its schema here but is not bound to any grid in this method.
        myWhereSaveTable.Columns.Clear()

        'Type Name
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Table"
        NewColumn.Caption = "Table"
        myWhereSaveTable.Columns.Add(NewColumn)

        'Type Name
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Act Name"
        NewColumn.Caption = "Act Name"
        myWhereSaveTable.Columns.Add(NewColumn)

        'Type Name
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Fr Name"
        NewColumn.Caption = "Fr Name"
        myWhereSaveTable.Columns.Add(NewColumn)

        'Type Name
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Operation"
        NewColumn.Caption = "Operation"
        myWhereSaveTable.Columns.Add(NewColumn)

        'Type Name
        NewColumn = New DataColumn
        NewColumn.DataType = System.Type.GetType("System.String")
        NewColumn.ColumnName = "Value"
        NewColumn.Caption = "Value"
        myWhereSaveTable.Columns.Add(NewColumn)
    End Sub
    'Open a formula for editing
    Private Sub OpenReportSelection()
        ' Appends to myConstraintFieldTable and mySelectTable without clearing them, so it expects
        ' BuildTables to have emptied them first. A second call on filled tables would add
        ' duplicate rows numbered from 1 again.
        Dim myRecord As ADODB.Recordset = Nothing
        Dim myRecordDetail As ADODB.Recordset = Nothing
        Dim sDetailSQL As String
        Dim myRow As DataRow
        Dim mySelectionRow As DataRow

        Try
            blnSelectionLoadFailed = False
            ' Formula IDs are numbered from 1 in read order. They only link rows between the two
            ' in-memory tables and are not the database keys.
            iFormulaID = 1 'Initialize the formula identifier
            'Build the Report Selection Dataset

            'Open The Selection Record Set for the Selected Report
            mySQLString = "SELECT agREPORTSELECTION.* FROM agREPORTSELECTION " & _
            "LEFT OUTER JOIN agREPORTS ON agREPORTSELECTION.SYSREPORTS = agREPORTS.SYSREPORTS " & _
            "WHERE agREPORTS.SYSREPORTS=" & CLng(Split(myReport.Tag, ",")(0)).ToString

            ' The report ID used above is the first comma-separated item of myReport.Tag, so a Tag
            ' of "42,x" queries SYSREPORTS=42. If that item is not numeric, CLng throws and the
            ' load ends in the Catch with the failure flag set.
            sDetailSQL = ""

            'Create the necessary objects
            myRecord = New ADODB.Recordset
            ' One detail recordset object is reused for every selection record. It is closed after
            ' each inner loop so that the next Open on it can succeed.
            myRecordDetail = New ADODB.Recordset
            'Open the objects
            myRecord.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            'Verify there is a match
            If myRecord.RecordCount > 0 Then
                'Go To the first record
                myRecord.MoveFirst()
                'Loop through records
                While Not myRecord.EOF
                    'Add a row to the datatable
                    myRow = myConstraintFieldTable.NewRow

                    'Load the first column, the formula ID
                    myRow.Item("Formula ID") = iFormulaID
                    'Load the field names and the table
                    myRow.Item("Field") = myRecord.Fields("sFIELDFRNAME").Value
                    ' Act Field and Table are hidden in the grid but must be filled, because
                    ' SaveReportSelection writes them back as sFIELDACTNAME and sFIELDTABLE.
                    myRow.Item("Act Field") = myRecord.Fields("sFIELDACTNAME").Value
                    myRow.Item("Table") = myRecord.Fields("sFIELDTABLE").Value
                    ' The detail query is keyed on the current record's database
                    ' SYSREPORTSELECTION, not on the in-memory Formula ID.
                    sDetailSQL = "SELECT * FROM agREPORTSELECTIONDET WHERE SYSREPORTSELECTION = " & _
                    myRecord.Fields("SYSREPORTSELECTION").Value.ToString()
                    'Open the record set of the where details
                    myRecordDetail.Open(sDetailSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)


                    'Verify that there is a match
                    If myRecordDetail.RecordCount > 0 Then
                        'Go to the first record
                        myRecordDetail.MoveFirst()
                        'Loop through records
                        While Not myRecordDetail.EOF
                            'Add a row to the datatable
                            mySelectionRow = mySelectTable.NewRow

                            ' The constraint row holds a single Operation, so with several detail
                            ' records the last one read wins. Each detail still gets its own
                            ' selection row with the current Formula ID. For example, details (=,
                            ' A) and (=, B) yield one constraint row with Operation "=" and two
                            ' selection rows sharing its ID.
                            myRow.Item("Operation") = myRecordDetail.Fields("sOP").Value
                            mySelectionRow.Item("Formula ID") = iFormulaID
                            'Load the data from the record set into the corresponding fields
                            mySelectionRow.Item("Subject Field") = myRecord.Fields("sFIELDFRNAME").Value
                            mySelectionRow.Item("Operation") = myRecordDetail.Fields("sOP").Value
                            mySelectionRow.Item("Value") = myRecordDetail.Fields("sVAL").Value

                            'Add the row to the dataset
                            mySelectTable.Rows.Add(mySelectionRow)

                            'Move to the next record
                            myRecordDetail.MoveNext()
                        End While
                    End If
                    'Close the where details
                    myRecordDetail.Close()
                    'Add the row
                    myConstraintFieldTable.Rows.Add(myRow)
                    ' Incremented after the row is added. With two selection records, the first
                    ' gets Formula ID 1 and the second gets 2, and their detail rows carry the
                    ' same numbers.
                    iFormulaID = iFormulaID + 1

                    'Add goto the next record
                    myRecord.MoveNext()
                End While
            End If

            'Close the result set
            myRecord.Close()

            'Displays Proper Grid
            gridSelection.DataSource = myConstraintFieldTable
            'If there is at least one row then display the grid
            If gridviewSelection.Columns.Count > 0 Then
                'Do not display the formula ID
                gridviewSelection.Columns("Formula ID").Visible = False
                'Do not display the actual field
                gridviewSelection.Columns("Act Field").Visible = False
                'Do not display the table name
                gridviewSelection.Columns("Table").Visible = False
            End If
        Catch myException As Exception
            ' An error midway through the loop leaves the tables holding the rows read so far. The
            ' flag then stops SaveReportSelection from replacing the stored selection with them.
            blnSelectionLoadFailed = True
            s3GBCode.cMsgBoxOK("OK", "There was an error opening the report selection data.", "Error", False, False)
        Finally
            ' Reached on both paths. On success both recordsets are already closed and the State
            ' check skips them; after an error, whichever one is still open is closed here.
            ' Closing an already-closed ADO recordset would raise an error.
            If myRecordDetail IsNot Nothing AndAlso myRecordDetail.State <> ADODB.ObjectStateEnum.adStateClosed Then myRecordDetail.Close()
            If myRecord IsNot Nothing AndAlso myRecord.State <> ADODB.ObjectStateEnum.adStateClosed Then myRecord.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Formats sVal as a SQL literal for the given table column. Numeric column types get the text
    ''' unchanged, and every other type gets it passed through s3GBCode.CheckString and wrapped in
    ''' single quotes. For example, "5" for an int column returns 5, while "Smith" for a varchar
    ''' column returns 'Smith' after CheckString.
    ''' </summary>
    Public Function FixData(ByVal sVal As String, ByVal sTable As String, ByVal sColumn As String) As String
        Dim sDataType As String
        Dim sReturnVal As String

        sDataType = GetColumnDataType(sTable, sColumn)
        sReturnVal = sVal

        ' Compares the exact type name text returned by GetColumnDataType against these ten
        ' numeric names. Any name outside the list is treated as text and quoted.
        If sDataType <> "bigint" And sDataType <> "decimal" And sDataType <> "int" And sDataType <> "numeric" _
              And sDataType <> "smallint" And sDataType <> "money" And sDataType <> "tinyint" _
              And sDataType <> "smallmoney" And sDataType <> "float" And sDataType <> "real" Then

            sReturnVal = "'" & s3GBCode.CheckString(sVal) & "'"
        End If

        Return sReturnVal
    End Function
    'Save the report selection to the database
    Private Sub SaveReportSelection()
        ' Replaces the report's whole stored selection. All existing header and detail rows for
        ' the report are deleted, then one agREPORTSELECTION row is written per constraint row and
        ' one agREPORTSELECTIONDET row per matching selection row.
        Dim myReportSelectionID As Long
        Dim i As Integer
        Dim lFieldID As Long
        Dim iDetailID As Integer

        Dim myMainRow As DataRow

        Try
            blnSelectionSaveFailed = False
            ' Thrown before the deletes, so a failed load never reaches them. The Catch below
            ' turns this into a save failure and an error message.
            If blnSelectionLoadFailed Then Throw New InvalidOperationException("The report selection data was not fully loaded.")
            'Determine the unique identity of the report object
            myReportSelectionID = CLng(Split(myReport.Tag, ",")(0))

            'Delete any previous where information from the table
            myExecString = "DELETE FROM agREPORTSELECTION WHERE SYSREPORTS=" & myReportSelectionID.ToString
            'Execute the delete command
            myExec.CommandText = myExecString
            ' myExec is reused for every statement, so its command text and connection are set
            ' again before each execution.
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()

            'Delete any previous where information from the table
            myExecString = "DELETE FROM agREPORTSELECTIONDET WHERE SYSREPORTS=" & myReportSelectionID.ToString
            'Execute the delete command
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            ' Both deletes finish before any insert. The detail table is cleared by SYSREPORTS
            ' directly, so that delete does not depend on the header rows still existing.
            myExec.ExecuteNonQuery()
            'Initialize counters
            iDetailID = 0

            'Loop through table of fields
            For i = 0 To myConstraintFieldTable.Rows.Count - 1
                'Get a unique SYSREPORFIELD Value
                lFieldID = s3GBCode.GetNewSeed(myDad)
                'Reference the current row
                myMainRow = myConstraintFieldTable.Rows(i)

                'Write the formula information
                myExecString = "INSERT INTO agREPORTSELECTION (SYSREPORTSELECTION, sFIELDFRNAME, sFIELDACTNAME, sFIELDTABLE, SYSREPORTS) " & _
                "VALUES (" & lFieldID.ToString & ",'" & s3GBCode.CheckString(myMainRow.Item("Field")) & "','" & _
                 s3GBCode.CheckString(myMainRow.Item("Act Field")) & "','" & s3GBCode.CheckString(myMainRow.Item("Table")) & _
                 "'," & myReportSelectionID.ToString & ")"

                'Execute the command
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()

                'Loop through table of selection values
                For iDetailID = 0 To mySelectTable.Rows.Count - 1
                    ' Every selection row is scanned for each constraint row, and only rows with
                    ' the same Formula ID are written, each under a fresh seed and linked to its
                    ' header through lFieldID. For example, constraint rows 1 and 2 with selection
                    ' rows for 1, 1 and 2 give two header inserts and three detail inserts, the
                    ' third pointing at the second header's seed. The constraint row's own
                    ' Operation column is not written.
                    If mySelectTable.Rows(iDetailID).Item("Formula ID") = myMainRow.Item("Formula ID") Then
                        'Write the formula information
                        myExecString = "INSERT INTO agREPORTSELECTIONDET (SYSREPORTSELECTIONDET,SYSREPORTSELECTION, sVAL, SYSREPORTS, sOP) " & _
                         "VALUES (" & s3GBCode.GetNewSeed(myDad).ToString & "," & lFieldID.ToString & ",'" & _
                         s3GBCode.CheckString(mySelectTable.Rows(iDetailID).Item("Value").ToString) & "'," & myReportSelectionID.ToString & ",'" & _
                         s3GBCode.CheckString(mySelectTable.Rows(iDetailID).Item("Operation")) & "')"
                        'Execute the command
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                    End If

                Next
            Next
        Catch myException As Exception
            ' By the time an error lands here, the deletes and any earlier inserts have already
            ' run. The flag lets SaveClose withhold the saved state and the success message.
            blnSelectionSaveFailed = True
            s3GBCode.cMsgBoxOK("OK", "There was an error saving the report selection data.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Asks for a save through frmReportDialog in SaveFileAs mode. Returns True only when the
    ''' dialog's result text is "Cancel"; every other result returns False, whether or not a save
    ''' ran.
    ''' </summary>
    Private Function SaveClose() As Boolean
        Dim myDialog As New frmReportDialog
        Dim myResult As String

        myDialog.sDiagType = "SaveFileAs"
        myDialog.myDad = myDad
        myDialog.myMum = Me
        myDialog.myUncle = New myCommandHandler(designPanel, myDad, Me)
        myResult = myDialog.ShowDialog.ToString

        If myResult <> "Cancel" Then
            If myResult = "Save Overwrite" Then
                ' Only "Save Overwrite" marks the report as existing. Any other non-cancel result
                ' sets the flag to False before the save steps run.
                blnExistingReport = True
            Else
                blnExistingReport = False
            End If
            ' A result that is neither "Cancel" nor starts with "Save" skips every save step but
            ' still returns False.
            If myResult.StartsWith("Save") Then
                blnSaving = True
                ' The save steps run in this fixed order with blnSaving True throughout. Only the
                ' selection step reports failure back here, through blnSelectionSaveFailed.
                SaveReport()
                SaveTotalsAndFormulas()
                SaveReportSelection()
                SaveParameters()
                SaveReportStatic()
                SaveSubReports()
                ' The designer is marked as saved only after every save step has run and the selection was saved.
                If Not blnSelectionSaveFailed Then designPanel.ReportState = ReportState.Saved
                blnSaving = False
                ' After a failed selection save, the error message from SaveReportSelection is the
                ' only feedback, and the designer keeps its unsaved state.
                If Not blnSelectionSaveFailed Then s3GBCode.cMsgBoxOK("OK", "Report Saved Successfully", "Report Saved", False, False)
            End If
            Return False
        Else
            Return True
        End If
    End Function
#End Region

#Region "Form Construction Code"
    Private Sub frmReports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Subscribed before anything else, so OnDesignerLoaded runs once the designer host has
        ' finished loading.
        AddHandler designPanel.DesignerHostLoaded, AddressOf OnDesignerLoaded
        iFormulaID = 1
        'Populates the lookup list with the fields
        PopFields()

        'Build The FieldSelection Dataset
        BuildTables()
        'Links the total field lookup to the neccessary table
        lookupTotal.Properties.DataSource = myFieldTable
        ' PopFields and BuildTables run before these bindings. Each lookup displays sFRFIELD, but
        ' lookupTotal alone returns SYSREPORTFIELDS as its value, while the other lookups return
        ' the sFRFIELD text itself.
        lookupTotal.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sFRFIELD", 50, "Field"))
        lookupTotal.Properties.ValueMember = "SYSREPORTFIELDS"
        lookupTotal.Properties.DisplayMember = "sFRFIELD"

        'Links the Subject field lookup to the neccessary table
        lookupFieldSubject.Properties.DataSource = myFieldTable
        lookupFieldSubject.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sFRFIELD", 50, "Field"))
        lookupFieldSubject.Properties.ValueMember = "sFRFIELD"
        lookupFieldSubject.Properties.DisplayMember = "sFRFIELD"

        'Link the Formula Search Field Field Lookups
        lookupFormulaField.Properties.DataSource = myFieldTable
        lookupFormulaField.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sFRFIELD", 50, "Field"))
        lookupFormulaField.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sTABLE", 50, "Table"))
        lookupFormulaField.Properties.PopupWidth = 300
        lookupFormulaField.Properties.DisplayMember = "sFRFIELD"
        lookupFormulaField.Properties.ValueMember = "sFRFIELD"

        'Links the Then Field Field Look Up
        lookupThenField.Properties.DataSource = myFieldTable
        lookupThenField.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sFRFIELD", 50, "Field"))
        lookupThenField.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sTABLE", 50, "Table"))
        lookupThenField.Properties.DisplayMember = "sFRFIELD"
        lookupThenField.Properties.ValueMember = "sFRFIELD"

        'Links the Else Field Field Look Up
        lookupElseField.Properties.DataSource = myFieldTable
        lookupElseField.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sFRFIELD", 50, "Field"))
        lookupElseField.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sTABLE", 50, "Table"))
        lookupElseField.Properties.DisplayMember = "sFRFIELD"
        lookupElseField.Properties.ValueMember = "sFRFIELD"

        ' These two lookups set their display and value members before the data source, the
        ' reverse of the order above. Both end with sFRFIELD as display and value.
        lookupFieldTotEval.Properties.DisplayMember = "sFRFIELD"
        lookupFieldTotEval.Properties.ValueMember = "sFRFIELD"
        lookupFieldTotEval.Properties.DataSource = myFieldTable
        lookupFieldTotEval.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sFRFIELD", 50, "Field"))
        lookupFieldTotEval.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sTABLE", 50, "Table"))

        lookupFieldTotReset.Properties.DisplayMember = "sFRFIELD"
        lookupFieldTotReset.Properties.ValueMember = "sFRFIELD"
        lookupFieldTotReset.Properties.DataSource = myFieldTable
        lookupFieldTotReset.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sFRFIELD", 50, "Field"))
        lookupFieldTotReset.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sTABLE", 50, "Table"))

        'Set the editing state of the total edit controls
        SetTotalEdit(True)

        barEditGridSize.EditValue = 8
        ' Registers the form's command handler with the design panel. SaveClose builds a separate
        ' handler instance for its dialog.
        designPanel.AddCommandHandler(New myCommandHandler(designPanel, myDad, Me))
        t.Name = "Preview Thread"
        ' t is only named and given the highest priority here; this method does not start it.
        t.Priority = System.Threading.ThreadPriority.Highest
        Dim sDesignerType As String = GetType(mySubreportDesigner).AssemblyQualifiedName.ToString()
        ' Set last, after all bindings and the command handler are in place.
        blnLoaded = True

    End Sub

    ''' <summary>
    ''' Runs when the designer host loads. It hides the component tray and swaps the toolbox's
    ''' built-in "Subreport" item for one that creates mySubreport.
    ''' </summary>
    Private Sub OnDesignerLoaded(ByVal sender As Object, ByVal e As DevExpress.XtraReports.UserDesigner.DesignerLoadedEventArgs)
        Dim myServiceProvider As System.IServiceProvider = e.DesignerHost
        Dim myTBS As System.Drawing.Design.IToolboxService = myServiceProvider.GetService(GetType(System.Drawing.Design.IToolboxService))

        Dim toolboxItems As System.Drawing.Design.ToolboxItemCollection = myTBS.GetToolboxItems()
        For Each ti As System.Drawing.Design.ToolboxItem In toolboxItems
            ti.DisplayName = ti.DisplayName
        Next

        Dim designerHost As System.ComponentModel.Design.IDesignerHost = e.DesignerHost
        Dim designerTray As System.Windows.Forms.Design.ComponentTray = designerHost.GetService(GetType(System.Windows.Forms.Design.ComponentTray))
        designerTray.Visible = False

        ' iList is a collection fetched before any removal, so removing items from the service
        ' does not shift the indexes this loop walks.
        Dim iList As System.Drawing.Design.ToolboxItemCollection = myTBS.GetToolboxItems()

        Dim i As Integer = 0
        While i < iList.Count

            Dim itbi As System.Drawing.Design.ToolboxItem = iList(i)
            ' Every item named exactly "Subreport" is removed here. After the add below, the
            ' toolbox therefore has a single entry of that name, backed by mySubreport.
            If itbi.DisplayName = "Subreport" Then
                myTBS.RemoveToolboxItem(itbi)
            End If
            i += 1
        End While
        ' Each designer panel's first child control is cast directly to the expected DevExpress
        ' type. DirectCast throws if that panel holds a different control first.
        Dim fieldList As DevExpress.XtraReports.UserDesigner.XRDesignFieldList = DirectCast(XrDesignDockManager1(DevExpress.XtraReports.UserDesigner.DesignDockPanelType.FieldList).ControlContainer.Controls(0), DevExpress.XtraReports.UserDesigner.XRDesignFieldList)
        Dim prop As DevExpress.XtraReports.UserDesigner.XRDesignPropertyGrid = DirectCast(XrDesignDockManager1(DevExpress.XtraReports.UserDesigner.DesignDockPanelType.PropertyGrid).ControlContainer.Controls(0), DevExpress.XtraReports.UserDesigner.XRDesignPropertyGrid)

        Dim refa As Object = prop.Controls(0)

        ' Added only after the removal loop, whose collection was fetched earlier, so the loop
        ' never removes the new item.
        Dim subreportToolboxItem As New System.Drawing.Design.ToolboxItem(GetType(mySubreport))
        subreportToolboxItem.DisplayName = "Subreport"
        myTBS.AddToolboxItem(subreportToolboxItem)
    End Sub
#End Region
End Class
