' Reads every record of the report query and turns it into rows of the in-memory data set that the
' report is bound to, computing running totals and user formulas record by record. ReadReport
' opens mySQLString as an ADO recordset. For each record it adds a row keyed by the record index
' "#" to the main, tables, totals, formulas and static tables, and to each per-table DataTable in
' arrTables. Field values, including images read through an ADO binary stream, go into the
' per-table rows; then arrTotForm is walked in order, updating each ReportTotal's value list and
' evaluating each DocFormula or if-statement as an expression string. Because totals and formulas
' read values written earlier in the same walk, the order of arrTotForm decides which results a
' later entry sees for the current record.
Imports ADODB
Imports System.IO
Imports System.Windows.Forms
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Designer

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the report query and fills the report data set one record at a time. Form state is both
    ''' read and written here: iRecCount and iRecPos track progress, arrTotForm keeps each total's
    ''' list and stored reset and eval values across records, and myStaticTable is normalised in
    ''' place. Any error ends the read with a message box instead of propagating to the caller.
    ''' </summary>
    Private Sub ReadReport()
        ' iRows is the zero-based index of the record being processed and is stored as the "#" key
        ' of every row created for that record, so row 0 of each table belongs to the first
        ' record.
        Dim iRows As Integer = 0
        Dim o As Integer = 0
        Dim p As Integer = 0
        Dim i As Integer = 0
        Dim iForPos As Integer = 0
        Dim iTotPos As Integer = 0
        ' iRecPos starts at zero and is set to the index of each finished record as the loop
        ' advances.
        iRecPos = 0
        Dim myRS As ADODB.Recordset
        Dim MainRow As DataRow
        Dim TablesRow As DataRow
        Dim TotalsRow As DataRow
        Dim ValuesRow As DataRow
        Dim FormulaRows As DataRow
        Dim arrFields As Array
        Dim myFieldRec As PrintField
        Dim stmData As FileStream
        Dim adoStream As ADODB.Stream
        Dim dtGraph As DataTable
        Dim imgPic As Image
        Dim pic As String
        Try
            Dim myTableObject As DataTable
            ' BuildTotFormArray is called before the query runs; the loop below walks arrTotForm,
            ' whose ReportTotal and DocFormula entries are processed in array order for each
            ' record.
            Call BuildTotFormArray()
            myRS = New ADODB.Recordset
            ' A keyset cursor is used because ADO returns a real RecordCount for it, whereas a
            ' forward-only cursor reports -1; iRecCount is taken from that count.
            myRS.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            iRecCount = myRS.RecordCount
            ' An empty result skips the loop entirely, so the data set gets no rows and the
            ' recordset is only closed.
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                Do While myRS.EOF = False
                    ' While blnPausePreview is set, the Else branch runs instead and no record is
                    ' consumed; once the flag is cleared, reading continues with the same record.
                    If blnPausePreview = False Then
                        Dim rTotal As RunningTotal
                        Dim myReportTotal As ReportTotal
                        Dim blnFound As Boolean
                        Dim tempFormula As DocFormula
                        Dim sValCheck As String
                        Dim bStatement As Boolean
                        Dim tempDocFormula As DocFormula
                        Dim sTempFormula As String
                        Dim tempCalc As DocFormula
                        Dim sCalc As String
                        Dim bChange As Boolean
                        Dim myOperation As Operation
                        Dim sTempFormulaVal As String
                        Dim sTempPreFormula As String
                        Dim sFormulaColumnName As String
                        Dim bEval As Boolean
                        Dim myIfStatement As IfStatement
                        Dim condPos As Integer
                        Dim sEqual As String
                        Dim tempField As Field
                        Dim iPos As Integer
                        Dim myFormula As Formula
                        Dim bFormula As Boolean
                        Dim sTempFormulaField As String
                        Dim bStat As Boolean
                        Dim sTempStatement As String
                        Dim bFound2 As Boolean
                        Dim strFileName As String
                        Dim strResetGroupValue As String
                        Dim strEvalGroupValue As String
                        Dim strFormulaName As String
                        Dim strStatementName As String
                        Dim bNoData As Boolean
                        ' One new row is created in each of the five per-record tables, and all
                        ' share the same "#" value so the report can join them back to a single
                        ' record.
                        TablesRow = myReportTables.NewRow
                        TotalsRow = myReportTotals.NewRow
                        FormulaRows = myReportFormulas.NewRow
                        ValuesRow = myReportStatic.NewRow
                        MainRow = myReportMain.NewRow

                        TablesRow("#") = iRows
                        TotalsRow("#") = iRows
                        FormulaRows("#") = iRows
                        MainRow("#") = iRows
                        ValuesRow("#") = iRows

                        ' Rows are added before their values are filled; assignments made to these
                        ' DataRow objects after Rows.Add still land in the tables, and totals and
                        ' formulas later in the loop read back from the same row objects.
                        myReportMain.Rows.Add(MainRow)
                        myReportTables.Rows.Add(TablesRow)
                        myReportTotals.Rows.Add(TotalsRow)
                        myReportFormulas.Rows.Add(FormulaRows)
                        myReportStatic.Rows.Add(ValuesRow)

                        ' Column 0 of myReportStatic is skipped and column p is filled from row
                        ' p-1 of myStaticTable, so the static table's row order must match the
                        ' static columns' order. The same static values are repeated on each
                        ' record's row, where formulas read them by "@" plus the column name
                        ' without its first character.
                        For p = 1 To myReportStatic.Columns.Count - 1
                            ' A non-DBNull value that compares equal to Nothing, such as an empty
                            ' string, is replaced by DBNull in myStaticTable itself, so the change
                            ' persists and later records copy DBNull directly.
                            If Not TypeOf myStaticTable.Rows(p - 1).Item("Value") Is DBNull AndAlso myStaticTable.Rows(p - 1).Item("Value") = Nothing Then _
                                myStaticTable.Rows(p - 1).Item("Value") = DBNull.Value
                            ValuesRow.Item("@" & Mid(myReportStatic.Columns(p).ColumnName, 2)) =
                                                            myStaticTable.Rows(p - 1).Item("Value")
                        Next
                        ' Each DataTable in arrTables gets a new row tagged with the same "#"
                        ' value; field values below are written into the last row of each table,
                        ' which is this one.
                        For o = 0 To arrTables.Count - 1
                            CType(arrTables(o), DataTable).Rows.Add(CType(arrTables(o), DataTable).NewRow)
                            CType(arrTables(o), DataTable).Rows(CType(arrTables(o), DataTable).Rows.Count - 1).Item("#") = iRows
                        Next

                        For p = 0 To myFieldsArray.Count - 1
                            myFieldRec = CType(myFieldsArray(p), PrintField)
                            ' The part of the field's Table name before the first underscore
                            ' identifies the source table; it is used both to look up the column's
                            ' data type and to find the matching DataTable.
                            arrFields = Split(myFieldRec.Table, "_")
                            ' Columns whose type is image are copied into a Bitmap; other types
                            ' are stored from the recordset value directly.
                            If GetColumnDataType(arrFields(0), myFieldRec.ActName) = "image" Then
                                imgPic = Nothing
                                pic = ""
                                ' The binary value is written through an ADO Stream to
                                ' reportPic.jpg under cnstFILEPATH, overwriting any earlier
                                ' picture, then read back from that file. Every image field reuses
                                ' the same file name, so only one image passes through it at a
                                ' time.
                                adoStream = New ADODB.Stream
                                If myRS.Fields.Item(myFieldRec.Name).Value Is DBNull.Value = False Then
                                    With adoStream
                                        .Type = StreamTypeEnum.adTypeBinary
                                        .Open()
                                        .Write(myRS.Fields.Item(myFieldRec.Name).Value)
                                        .SaveToFile(cnstFILEPATH & "reportPic.jpg", SaveOptionsEnum.adSaveCreateOverWrite)
                                        .Close()
                                    End With
                                    adoStream = Nothing
                                    stmData = New FileStream(cnstFILEPATH & "reportPic.jpg", FileMode.Open, FileAccess.Read)
                                    Try
                                        ' Image.FromStream keeps depending on its source stream,
                                        ' so the picture is copied into a new Bitmap and the file
                                        ' stream is closed in Finally; the copy stays valid after
                                        ' the file is overwritten for the next image.
                                        Using srcPic As Image = Image.FromStream(stmData)
                                            imgPic = New Bitmap(srcPic)
                                        End Using
                                    Finally
                                        stmData.Close()
                                    End Try
                                End If
                                ' arrTables is indexed by the ordinal of the table's column in
                                ' myReportTables minus one, so the column at ordinal 1 maps to
                                ' arrTables(0); that column order must match the order of
                                ' arrTables.
                                dtGraph = CType(arrTables(myReportTables.Columns.Item(Split(myFieldRec.Table, "_")(0)).Ordinal - 1), DataTable)
                                ' A DBNull image leaves imgPic as Nothing and the cell is not
                                ' written, so it keeps the new row's default.
                                If imgPic Is Nothing = False Then
                                    dtGraph.Rows(dtGraph.Rows.Count - 1).Item(myFieldRec.Name) = imgPic
                                End If
                            Else
                                myTableObject = CType(arrTables(myReportTables.Columns.Item(Split(myFieldRec.Table, "_")(0)).Ordinal - 1), DataTable)
                                If myRS.Fields.Item(myFieldRec.Name).Value Is DBNull.Value = False Then
                                    ' Empty strings are stored as DBNull, the same as database
                                    ' nulls, so the report sees blank and missing values alike.
                                    If myRS.Fields.Item(myFieldRec.Name).Value.ToString = "" Then
                                        myTableObject.Rows(myTableObject.Rows.Count - 1).Item(myFieldRec.Name) = DBNull.Value
                                    Else
                                        myTableObject.Rows(myTableObject.Rows.Count - 1).Item(myFieldRec.Name) = myRS.Fields.Item(myFieldRec.Name).Value
                                    End If
                                Else
                                    myTableObject.Rows(myTableObject.Rows.Count - 1).Item(myFieldRec.Name) = DBNull.Value
                                End If
                            End If
                        Next
                        ' arrTotForm mixes ReportTotal and DocFormula entries processed in array
                        ' order, so a formula using a total or another formula only sees this
                        ' record's value when that entry comes earlier in the array.
                        For p = 0 To arrTotForm.Count - 1
                            If TypeOf (arrTotForm(p)) Is ReportTotal Then
                                myReportTotal = CType(arrTotForm(p), ReportTotal)
                                rTotal = myReportTotal.rTotal
                                ' On the first record each total starts with an empty list,
                                ' discarding anything left from an earlier run.
                                If iRows = 0 Then myReportTotal.List.Clear()
                                ' The reset step decides whether the total's list of values is
                                ' cleared before this record is considered.
                                Select Case rTotal.ResetType
                                    ' The reset field's value is turned into a string and compared
                                    ' with the value stored from the previous record. Example:
                                    ' reset values A, A, B over three records keep the list
                                    ' through the second record and clear it at the third, so B's
                                    ' total starts from B's value alone.
                                    Case "Change Of Field"
                                        strResetGroupValue = ""
                                        strResetGroupValue = FixAllNullToString(rTotal.ResetField.Table,
                                                                              rTotal.ResetField.ActName,
                                                                              myRS.Fields.Item(rTotal.ResetField.Name).Value)
                                        If myReportTotal.ResetFieldVal <> strResetGroupValue Then
                                            myReportTotal.ResetFieldVal = strResetGroupValue
                                            myReportTotal.List.Clear()
                                        End If
                                    Case "Change Of Group"
                                        i = 0
                                        bChange = False
                                        ' Group fields are compared one by one against the values
                                        ' kept from earlier records. Every field that differs
                                        ' stores its new value and clears the list.
                                        Do While i <= myReportTotal.arrResetGroupVals.Count - 1 And _
                                                i < CType(myReport.Bands(rTotal.ResetGroup), _
                                                    DevExpress.XtraReports.UI.GroupHeaderBand).GroupFields.Count
                                            ' Each group field name on the report's group header
                                            ' band is a friendly name and is mapped back to a
                                            ' Field so the recordset column can be read.
                                            Dim fName As String = CType(myReport.Bands(rTotal.ResetGroup), _
                                                DevExpress.XtraReports.UI.GroupHeaderBand).GroupFields(i).FieldName
                                            Dim resetGroupField As Field = GetFieldFromFriendlyName(fName)
                                            strFileName = ""
                                            If myReportTotal.arrResetGroupVals(i) <> FixNull(myRS.Fields.Item(resetGroupField.Name).Value) Then
                                                myReportTotal.arrResetGroupVals(i) = FixNull(myRS.Fields.Item(resetGroupField.Name).Value)
                                                bChange = True
                                                ' Clear down the List because it's a new value everyone
                                                myReportTotal.List.Clear()
                                            End If
                                            i += 1
                                        Loop
                                    ' The DocFormula whose ID equals ResetFormula is located,
                                    ' taking its name from the formula or, when the formula has no
                                    ' name, from its if-statement; the list is cleared when that
                                    ' column holds the text "True". The search stops at the first
                                    ' ID match.
                                    Case "Formula"
                                        ' Check to see if formula changed then clear down
                                        i = 0
                                        bChange = False
                                        Do While i < arrTotForm.Count And Not bChange
                                            If TypeOf (arrTotForm(i)) Is DocFormula Then
                                                tempFormula = CType(arrTotForm(i), DocFormula)
                                                If tempFormula.ID = rTotal.ResetFormula Then
                                                    If Not tempFormula.Formula.FormulaName Is Nothing Then
                                                        sValCheck = tempFormula.Formula.FormulaName
                                                    Else
                                                        sValCheck = tempFormula.Statement.StatementName
                                                    End If
                                                    ' FormulaRows is new for this record, so this reads
                                                    ' a result for this record only if that formula was
                                                    ' evaluated earlier in the walk of arrTotForm.
                                                    If FixNull(FormulaRows("*" & sValCheck)) = "True" Then
                                                        myReportTotal.List.Clear()
                                                    End If
                                                    bChange = True
                                                End If
                                            End If
                                            i += 1
                                        Loop
                                End Select
                                ' The eval step decides whether this record contributes a value to
                                ' the total's list.
                                blnFound = False
                                ' Let's check if we need to add it
                                Select Case rTotal.EvalType
                                    ' Only a change in the eval field's value adds the record.
                                    ' Example: eval values 7, 7, 9 add the first and third records
                                    ' and skip the second.
                                    Case "Change Of Field"
                                        strEvalGroupValue = ""
                                        strEvalGroupValue = FixAllNullToString(rTotal.EvalField.Table,
                                                                               rTotal.EvalField.ActName,
                                                                               myRS.Fields.Item(rTotal.EvalField.Name).Value)
                                        If myReportTotal.EvalFieldVal <> strEvalGroupValue Then
                                            myReportTotal.EvalFieldVal = strEvalGroupValue
                                            blnFound = True
                                        End If
                                    Case "Change Of Group"
                                        i = 0
                                        ' Group fields are compared in order and the loop stops at
                                        ' the first one that differs; only that field's stored
                                        ' value is updated before the record is added.
                                        Do While i <= myReportTotal.arrEvalGroupVals.Count - 1 And Not blnFound
                                            Dim groupName As String = CType(myReport.Bands(rTotal.EvalGroup), _
                                                DevExpress.XtraReports.UI.GroupHeaderBand).GroupFields(i).FieldName
                                            Dim evalGroupField As Field = GetFieldFromFriendlyName(groupName)
                                            If myReportTotal.arrEvalGroupVals(i) <> FixNull(myRS.Fields.Item(evalGroupField.Name).Value) Then
                                                blnFound = True
                                                myReportTotal.arrEvalGroupVals(i) = FixNull(myRS.Fields.Item(evalGroupField.Name).Value)
                                            End If
                                            i += 1
                                        Loop
                                    ' The record is added when the DocFormula whose ID equals
                                    ' EvalFormula holds "True" for this record; the search stops
                                    ' at the first ID match whether or not the value is true.
                                    Case "Formula"
                                        ' Check to see if formula changed then clear down
                                        i = 0
                                        bFound2 = False
                                        Do While i < arrTotForm.Count And Not bFound2
                                            If TypeOf (arrTotForm(i)) Is DocFormula Then
                                                tempFormula = CType(arrTotForm(i), DocFormula)
                                                If tempFormula.ID = rTotal.EvalFormula Then
                                                    If Not tempFormula.Formula.FormulaName Is Nothing Then
                                                        sValCheck = tempFormula.Formula.FormulaName
                                                    Else
                                                        sValCheck = tempFormula.Statement.StatementName
                                                    End If
                                                    If FixNull(FormulaRows("*" & sValCheck)) = "True" Then
                                                        blnFound = True
                                                    End If
                                                    bFound2 = True
                                                End If
                                            End If
                                            i += 1
                                        Loop
                                    ' Any other eval type, including none set, adds every record.
                                    Case Else
                                        ' just leave as default as no setting catches all
                                        blnFound = True
                                End Select
                                If blnFound Then
                                    ' A formula-based total takes its value from the formula
                                    ' column named by FormulaName, a space and the total's Type;
                                    ' otherwise the value comes from recordset column FrField.
                                    ' Empty values are added as "0", so each added record puts
                                    ' exactly one entry in the list, and CalcTotal then recomputes
                                    ' Value from the whole list.
                                    If Not myReportTotal.rTotal.iFormulaID = 0 Then
                                        ' Get data from the docFormula
                                        If FixNull(FormulaRows("*" & rTotal.FormulaName & " " & rTotal.Type)) = "" Then
                                            myReportTotal.List.Add("0")
                                        Else
                                            myReportTotal.List.Add(FormulaRows("*" & rTotal.FormulaName & " " & rTotal.Type))
                                        End If
                                    Else
                                        If FixNull(myRS.Fields.Item(rTotal.FrField).Value) = "" Then
                                            myReportTotal.List.Add("0")
                                        Else
                                            myReportTotal.List.Add(FixNull(myRS.Fields.Item(rTotal.FrField).Value))
                                        End If
                                    End If
                                    ' call to run the formula
                                    myReportTotal.Value = CalcTotal(myReportTotal) 'runs the total
                                End If

                                ' The total's current Value is written to this record's totals
                                ' column on every record, added or not, so a skipped record shows
                                ' the value carried from earlier records.
                                If myReportTotal.rTotal.iFormulaID = 0 Then
                                    TotalsRow("#" & GetTotalColumnName(myReportTotal.rTotal)) = myReportTotal.Value
                                Else
                                    TotalsRow("#" & GetTotalColumnName(myReportTotal.rTotal)) = myReportTotal.Value
                                End If
                                ' The entry is written back to arrTotForm so the updated list and
                                ' stored reset and eval values carry to the next record, including
                                ' when ReportTotal comes out of the array as a copied value type.
                                myReportTotal.rTotal = rTotal
                                arrTotForm(p) = myReportTotal
                            Else
                                ' Step 11 - Calculate out the formula
                                tempDocFormula = CType(arrTotForm(p), DocFormula)
                                sCalc = ""
                                ' A DocFormula with a FormulaName is an arithmetic formula;
                                ' without one it is an if-statement, handled in the Else branch
                                ' below.
                                If Not tempDocFormula.Formula.FormulaName Is Nothing Then
                                    sTempFormula = ""
                                    ' Each operation appends its parts in a fixed order: operator
                                    ' text m, field value, nested formula, nested statement,
                                    ' Number, Text, totals, static value, then brackets. Example:
                                    ' an operation holding field Qty with value 4, then one
                                    ' holding m "*" and Number 2.5, build "4*2.5" for
                                    ' SolveStringBrackets.
                                    For i = 0 To tempDocFormula.Formula.Operations.Count - 1
                                        myOperation = CType(tempDocFormula.Formula.Operations(i), Operation)
                                        If Not myOperation.m Is Nothing Then sTempFormula = sTempFormula & myOperation.m
                                        If Not myOperation.Field.ActName Is Nothing Then sTempFormula = sTempFormula & _
                                        FixAllNullToString(myOperation.Field.Table, myOperation.Field.ActName, myRS.Fields.Item(myOperation.Field.Name).Value)
                                        ' Fix for when the last item in the string was a formula e.g. +(formula)
                                        ' Doesn't know where to put the number/decimal
                                        If Not myOperation.myFormula.Formula.FormulaName Is Nothing Then
                                            ' A nested formula's value comes from FormulaRows, so
                                            ' it must already have been evaluated for this record.
                                            ' When it is empty and the expression so far is empty
                                            ' or ends with an operator, "0" is inserted so the
                                            ' expression stays complete; for example "5+" becomes
                                            ' "5+0".
                                            bFormula = False
                                            sTempFormulaField = ""
                                            strFormulaName = myOperation.myFormula.Formula.FormulaName
                                            sTempFormulaField = FixNull(FormulaRows("*" & strFormulaName))
                                            If sTempFormula = "" Or sTempFormula.EndsWith("+") Or sTempFormula.EndsWith("-") Or
                                                        sTempFormula.EndsWith("/") Or sTempFormula.EndsWith("*") Or sTempFormula.EndsWith("^") And
                                                        sTempFormulaField = "" Then
                                                If sTempFormulaField = "" Then sTempFormulaField = "0"
                                            End If
                                            sTempFormula = sTempFormula & sTempFormulaField
                                        End If
                                        ' Nested if-statement results are read from FormulaRows
                                        ' the same way, with the same zero-fill after a trailing
                                        ' operator.
                                        If Not myOperation.myFormula.Statement.StatementName Is Nothing Then
                                            bStat = False
                                            sTempStatement = ""
                                            strStatementName = myOperation.myFormula.Statement.StatementName
                                            sTempStatement = FixNull(FormulaRows("*" & strStatementName))
                                            If sTempFormula = "" Or sTempFormula.EndsWith("+") Or sTempFormula.EndsWith("-") Or
                                                        sTempFormula.EndsWith("/") Or sTempFormula.EndsWith("*") Or sTempFormula.EndsWith("^") And
                                                        sTempStatement = "" Then
                                                If sTempStatement = "" Then sTempStatement = "0"
                                            End If
                                            sTempFormula = sTempFormula & sTempStatement
                                        End If
                                        ' Number and Text are compared with Nothing, so a value
                                        ' equal to its type's default is treated as unset and
                                        ' appends nothing.
                                        If Not myOperation.Number = Nothing Then sTempFormula = sTempFormula & myOperation.Number.ToString
                                        If Not myOperation.Text = Nothing Then sTempFormula = sTempFormula & myOperation.Text
                                        ' A total reference is resolved to its totals column
                                        ' through GetTotalColumnName and read from this record's
                                        ' TotalsRow; a DBNull value contributes nothing to the
                                        ' string. A set iFieldID marks a field-based total and a
                                        ' set iFormulaID a formula-based one.
                                        If Not myOperation.Total.iFieldID = Nothing Then
                                            sTempFormulaVal = ""
                                            sTempPreFormula = GetTotalColumnName(myOperation.Total)
                                            If Not TotalsRow("#" & sTempPreFormula) Is DBNull.Value Then _
                                                sTempFormulaVal = FixNull(TotalsRow("#" & sTempPreFormula))
                                            sTempFormula = sTempFormula & sTempFormulaVal
                                        End If
                                        If Not myOperation.Total.iFormulaID = Nothing Then
                                            sTempFormulaVal = ""
                                            sTempPreFormula = GetTotalColumnName(myOperation.Total)
                                            If Not TotalsRow("#" & sTempPreFormula) Is DBNull.Value Then _
                                                sTempFormulaVal = FixNull(TotalsRow("#" & sTempPreFormula))
                                            sTempFormula = sTempFormula & sTempFormulaVal
                                        End If
                                        ' A static value is read from ValuesRow by "@" plus its
                                        ' name, with DBNull written as "0".
                                        If Not myOperation.opStaticValue.ID = Nothing Then
                                            If ValuesRow("@" & myOperation.opStaticValue.Name) Is DBNull.Value Then
                                                sTempFormula = sTempFormula & "0"
                                            Else
                                                sTempFormula = sTempFormula + ValuesRow("@" & myOperation.opStaticValue.Name)
                                            End If
                                        End If
                                        If myOperation.LBracket = True Then sTempFormula = sTempFormula & "("
                                        If myOperation.RBracket = True Then sTempFormula = sTempFormula & ")"
                                    Next
                                    ' SolveStringBrackets evaluates the finished expression, and
                                    ' the result is kept on the DocFormula as text so
                                    ' if-statements can pick it up by ID.
                                    tempDocFormula.Value = SolveStringBrackets(sTempFormula).ToString
                                    sFormulaColumnName = tempDocFormula.Formula.FormulaName
                                    ' A hidden formula's column name carries the suffix "*False",
                                    ' so its results are stored under a different column than a
                                    ' visible formula of the same name.
                                    If tempDocFormula.Visible = False Then
                                        sFormulaColumnName = sFormulaColumnName & "*False"
                                    End If
                                    ' An empty result is stored as DBNull rather than an empty
                                    ' string.
                                    If tempDocFormula.Value = "" Then
                                        FormulaRows("*" & sFormulaColumnName) = DBNull.Value
                                    Else
                                        FormulaRows("*" & sFormulaColumnName) = tempDocFormula.Value
                                    End If
                                    ' If no formulaname then its an ifstatement
                                Else
                                    ' Its an if statement which might contain a formula
                                    condPos = 0
                                    ' Conditions are tried in order and the first one whose
                                    ' expression is true decides the result; the loop ends as soon
                                    ' as bEval is set.
                                    myIfStatement = tempDocFormula.Statement
                                    sEqual = ""
                                    bEval = False
                                    condPos = 0
                                    Do While condPos < myIfStatement.Conditions.Count And Not bEval
                                        myFormula = CType(myIfStatement.Conditions(condPos), Formula)
                                        sTempFormula = ""
                                        iPos = 0
                                        For iPos = 0 To myFormula.Operations.Count - 1
                                            myOperation = CType(myFormula.Operations(iPos), Operation)
                                            ' A bracket operation contributes only its bracket;
                                            ' any other operation appends comparison, operator,
                                            ' number, quoted text, field value and nested results
                                            ' in that order.
                                            If myOperation.LBracket = True Or myOperation.RBracket = True Then
                                                If myOperation.LBracket = True Then
                                                    sTempFormula = sTempFormula & "("
                                                Else
                                                    sTempFormula = sTempFormula & ")"
                                                End If
                                            Else
                                                If Not myOperation.Condition Is Nothing Then sTempFormula = sTempFormula & FixNull(myOperation.Condition)
                                                If Not myOperation.m Is Nothing Then sTempFormula = sTempFormula & FixNull(myOperation.m)
                                                If Not myOperation.Number = Nothing Then sTempFormula = sTempFormula & myOperation.Number.ToString
                                                ' Text is wrapped in single quotes for EquateString,
                                                ' and field values pass through FixData with their
                                                ' table and column name.
                                                If Not myOperation.Text = Nothing Then sTempFormula = sTempFormula & "'" & myOperation.Text & "'"
                                                If Not myOperation.Field.ActName Is Nothing Then sTempFormula = sTempFormula & FixData( _
                                                 FixAllNullToString(myOperation.Field.Table, myOperation.Field.ActName,
                                                                                   myRS.Fields.Item(myOperation.Field.Name).Value),
                                                                                   myOperation.Field.Table, myOperation.Field.ActName)
                                                ' Fix for when the last item in the string was a formula e.g. +(formula)
                                                ' Doesn't know where to put the number/decimal
                                                If Not myOperation.myFormula.Formula.FormulaName Is Nothing Then
                                                    bFormula = False
                                                    sTempFormulaField = ""
                                                    sTempFormulaField = FixNull(FormulaRows("*" & myOperation.myFormula.Formula.FormulaName))
                                                    If sTempFormula = "" Or sTempFormula.EndsWith("+") Or sTempFormula.EndsWith("-") Or
                                                                sTempFormula.EndsWith("/") Or sTempFormula.EndsWith("*") Or sTempFormula.EndsWith("^") And
                                                                sTempFormulaField = "" Then
                                                        If sTempFormulaField = "" Then sTempFormulaField = "0"
                                                    End If
                                                    sTempFormula = sTempFormula & sTempFormulaField
                                                End If
                                                If Not myOperation.myFormula.Statement.StatementName Is Nothing Then
                                                    bStatement = False
                                                    sTempStatement = ""
                                                    sTempStatement = FixNull(FormulaRows("*" _
                                                        & myOperation.myFormula.Statement.StatementName))
                                                    If sTempFormula = "" Or sTempFormula.EndsWith("+") Or sTempFormula.EndsWith("-") Or
                                                                sTempFormula.EndsWith("/") Or sTempFormula.EndsWith("*") Or sTempFormula.EndsWith("^") And
                                                                sTempStatement = "" Then
                                                        If sTempStatement = "" Then sTempStatement = "0"
                                                    End If
                                                    sTempFormula = sTempFormula & sTempStatement
                                                End If
                                                ' Static values, totals and nested results use the
                                                ' same lookups and zero-fill as the arithmetic
                                                ' branch above.
                                                If Not myOperation.opStaticValue.ID = Nothing Then
                                                    If ValuesRow("@" & myOperation.opStaticValue.Name) Is DBNull.Value Then
                                                        sTempFormula = sTempFormula & "0"
                                                    Else
                                                        sTempFormula = sTempFormula + ValuesRow("@" & myOperation.opStaticValue.Name)
                                                    End If
                                                End If
                                                If Not myOperation.Total.iFieldID = Nothing Then
                                                    sTempFormulaVal = ""
                                                    sTempPreFormula = GetTotalColumnName(myOperation.Total)
                                                    If Not TotalsRow("#" & sTempPreFormula) Is DBNull.Value Then _
                                                        sTempFormulaVal = FixNull(TotalsRow("#" & sTempPreFormula))
                                                    sTempFormula = sTempFormula & sTempFormulaVal
                                                End If
                                                If Not myOperation.Total.iFormulaID = Nothing Then
                                                    sTempPreFormula = GetTotalColumnName(myOperation.Total)
                                                    sTempFormulaVal = ""
                                                    If Not TotalsRow("#" & sTempPreFormula) Is DBNull.Value Then _
                                                        sTempFormulaVal = FixNull(TotalsRow("#" & sTempPreFormula))
                                                    sTempFormula = sTempFormula & sTempFormulaVal
                                                End If
                                            End If
                                        Next
                                        ' When EquateString finds the condition true, the Then
                                        ' part supplies the result. Each set source overwrites the
                                        ' previous one in this order: literal value, field, field
                                        ' total, formula total, then another DocFormula, so the
                                        ' last set source wins.
                                        If EquateString(sTempFormula) = True Then
                                            If Not myFormula.sThen.ifValue Is Nothing Then
                                                sEqual = myFormula.sThen.ifValue.ToString
                                            End If
                                            If Not myFormula.sThen.ifField.ActName Is Nothing Then
                                                tempField = CType(myFormula.sThen.ifField, Field)
                                                sEqual = FixAllNullToString(tempField.Table, tempField.ActName, myRS.Fields.Item(tempField.Name).Value.ToString)
                                            End If
                                            If Not myFormula.sThen.ifTotal.iFieldID = Nothing Then
                                                sTempFormulaVal = ""
                                                sTempPreFormula = GetTotalColumnName(myFormula.sThen.ifTotal)
                                                If Not TotalsRow("#" & sTempPreFormula) Is DBNull.Value Then _
                                                    sTempFormulaVal = FixNull(TotalsRow("#" & sTempPreFormula))
                                                sEqual = sTempFormulaVal
                                            End If
                                            If Not myFormula.sThen.ifTotal.iFormulaID = Nothing Then
                                                sTempFormulaVal = ""
                                                sTempPreFormula = GetTotalColumnName(myFormula.sThen.ifTotal)
                                                If Not TotalsRow("#" & sTempPreFormula) Is DBNull.Value Then _
                                                    sTempFormulaVal = FixNull(TotalsRow("#" & sTempPreFormula))
                                                sEqual = sTempFormulaVal
                                            End If
                                            ' A DocFormula result is found by ID in arrTotForm and
                                            ' its Value taken; an entry not yet reached in this
                                            ' record's walk still holds the value it was given for
                                            ' the previous record.
                                            If Not myFormula.sThen.ifFormula = 0 Then
                                                iForPos = 0
                                                bNoData = False
                                                Do While iForPos <= arrTotForm.Count - 1 _
                                                        And bNoData = False
                                                    If TypeOf (arrTotForm(iForPos)) Is DocFormula Then
                                                        tempCalc = CType(arrTotForm(iForPos), DocFormula)
                                                        If tempCalc.ID = myFormula.sThen.ifFormula Then
                                                            sEqual = CStr(tempCalc.Value)
                                                            bNoData = True
                                                        End If
                                                    End If
                                                    iForPos += 1
                                                Loop
                                            End If
                                            bEval = True
                                        End If
                                        condPos += 1
                                    Loop
                                    ' If no condition matched, the Else part supplies the result
                                    ' from the same sources with the same precedence; with nothing
                                    ' set, the result stays empty.
                                    If Not bEval Then
                                        ' IF no condition was found then the else is made
                                        If Not myIfStatement.sElse.ifValue Is Nothing Then sEqual = myIfStatement.sElse.ifValue
                                        If Not myIfStatement.sElse.ifField.ActName Is Nothing Then sEqual = FixAllNullToString(myIfStatement.sElse.ifField.Table, _
                                             myIfStatement.sElse.ifField.ActName, myRS.Fields.Item(myIfStatement.sElse.ifField.Name).Value)
                                        If Not myIfStatement.sElse.ifTotal.iFieldID = Nothing Then
                                            sTempPreFormula = GetTotalColumnName(myIfStatement.sElse.ifTotal)
                                            sTempFormulaVal = ""
                                            If Not TotalsRow("#" & sTempPreFormula) Is DBNull.Value Then _
                                                sTempFormulaVal = FixNull(TotalsRow("#" & sTempPreFormula))
                                            sEqual = sTempFormulaVal
                                        End If
                                        If Not myIfStatement.sElse.ifTotal.iFormulaID = Nothing Then
                                            sTempPreFormula = GetTotalColumnName(myIfStatement.sElse.ifTotal)
                                            sTempFormulaVal = ""
                                            If Not TotalsRow("#" & sTempPreFormula) Is DBNull.Value Then _
                                                sTempFormulaVal = FixNull(TotalsRow("#" & sTempPreFormula))
                                            sEqual = sTempFormulaVal
                                        End If
                                        If Not myIfStatement.sElse.ifFormula = 0 Then
                                            iForPos = 0
                                            bNoData = False
                                            Do While iForPos <= arrTotForm.Count - 1 _
                                                    And bNoData = False
                                                If TypeOf (arrTotForm(iForPos)) Is DocFormula Then
                                                    tempCalc = CType(arrTotForm(iForPos), DocFormula)
                                                    If tempCalc.ID = myIfStatement.sElse.ifFormula Then
                                                        sEqual = tempCalc.Value.ToString
                                                        bNoData = True
                                                    End If
                                                End If
                                                iForPos += 1
                                            Loop
                                        End If
                                    End If
                                    ' The chosen text becomes the statement's value and is stored
                                    ' under the statement name, with the same "*False" suffix for
                                    ' hidden statements and DBNull for an empty result.
                                    tempDocFormula.Value = sEqual
                                    sFormulaColumnName = tempDocFormula.Statement.StatementName
                                    If tempDocFormula.Visible = False Then
                                        sFormulaColumnName = sFormulaColumnName & "*False"
                                    End If
                                    If tempDocFormula.Value = "" Then
                                        FormulaRows("*" & sFormulaColumnName) = DBNull.Value
                                    Else
                                        FormulaRows("*" & sFormulaColumnName) = tempDocFormula.Value
                                    End If
                                End If
                                ' Writing the entry back keeps its Value for the next record,
                                ' where if-statements referring to it by ID may read it before it
                                ' is recalculated.
                                arrTotForm(p) = tempDocFormula
                            End If
                        Next
                        ' iRecPos records the index of the record just finished before the cursor
                        ' advances; iRows then becomes the "#" key for the next record's rows.
                        iRecPos = iRows
                        myRS.MoveNext()
                        iRows = iRows + 1
                    Else
                        ' In a paused pass the report is bound to myReportSet with "Report Data"
                        ' as its data member, so it works from the rows read so far, and the
                        ' cursor does not move.
                        myReport.DataSource = myReportSet
                        myReport.DataMember = "Report Data"
                    End If
                Loop
            End If
            ' The recordset is closed after the last record; Finally closes it again only if it is
            ' still open, which covers leaving through an exception.
            myRS.Close()
        Catch ex As Exception
            ' Any error stops reading and shows a generic message; rows already added stay in the
            ' data set.
            cMsgBoxOK("OK", "There was an error reading the report.", "Error", False, False)
        Finally
            If myRS IsNot Nothing AndAlso myRS.State <> ObjectStateEnum.adStateClosed Then myRS.Close()
        End Try
    End Sub


End Class
