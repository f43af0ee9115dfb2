' Loads the stored definition of the report whose ID is the first comma-separated item of
' myReport.Tag and turns it into grid bindings and in-memory objects. RefreshSubReport looks up
' the layout for one subreport control and loads it into a mySubRepSource. It then encodes each
' parameter and static row as a CalculatedField whose name is a comma-joined descriptor.
' OpenParameters and OpenStaticValues fill DataTables for the grids and add "@"-prefixed columns
' to myReportStatic. GetStatement, GetFormula, GetOperations and GetIfThen rebuild a formula tree
' recursively, since an operation can point back to another formula or statement. Lookups use both
' the shared OleDb command myExec over myDad.myOleConnection and ADODB recordsets over
' myDad.myConnection, and share the form fields myExecString and mySQLString.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports DevExpress.XtraReports.UI.XtraReport
Imports DevExpress.XtraReports.UI

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the data source for one subreport control from the rows keyed by the parent report ID
    ''' and the control's Name. It always assigns a ReportSource, even one with no layout when no
    ''' subreport row matches.
    ''' </summary>
    Private Sub RefreshSubReport(ByVal myRepControl As mySubreport)
        'find the correct subreport, we start off by looking in the MDB,
        'then find the report unless it's been created before and passed
        'to the SubReports collection, then we set the data soure for it
        Dim i As Integer = 0
        Dim bFound As Boolean = False
        Dim myFormulaColl As ArrayList = New ArrayList
        Dim myRep As New mySubRepSource
        ' The control gets its references to myDad and this form before anything else, whether or
        ' not a layout is found.
        myRepControl.myMain = myDad
        myRepControl.myMum = Me
        ' The lookups only run while the source has no calculated fields, because the fields added
        ' below are the record of what was loaded.
        If myRep.CalculatedFields.Count = 0 Then
            ' The parent ID is the first item of the report Tag, so a Tag of "42,Sales" joins on
            ' SYSREPORTS=42. The control name restricts the match to this one subreport.
            myExecString = "SELECT agREPORTSUBS.SYSREPORTS AS [ID] FROM " & _
                            "agREPORTSUBS INNER JOIN " & _
                            "agREPORTS ON " & _
                            "agREPORTSUBS.iPARENTREPORT=agREPORTS.SYSREPORTS WHERE " & _
                            "agREPORTSUBS.sCONTROLNAME='" & s3GBCode.CheckString(myRepControl.Name) & _
                            "' AND agREPORTS.SYSREPORTS=" & Split(CStr(myReport.Tag), ",")(0)
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            Dim idID As Object
            Dim rsTemp As ADODB.Recordset
            Dim sFileName As String
            idID = myExec.ExecuteScalar
            ' If the row or its ID is missing, the whole load is skipped and myRep is attached as
            ' it was created.
            If Not idID Is Nothing And Not idID Is DBNull.Value Then
                ' The stored layout is written to a file at the fixed path cnstFILEPATH & "SubRep"
                ' and read straight back. Each subreport reuses that one path, so the load must
                ' follow the write before another subreport overwrites it.
                s3GBCode.GetFileFromDB("iREPORT", "agREPORTS", "SYSREPORTS=" & idID.ToString, s3GBCode.cnstFILEPATH & _
                                    "SubRep", myDad)
                myRep.LoadLayout(s3GBCode.cnstFILEPATH & "SubRep")
                sFileName = ""
                myExecString = "SELECT sFILENAME FROM agREPORTS WHERE SYSREPORTS=" & idID.ToString
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                ' Nothing (no report row found) and a null name both fall back to an empty
                ' string.
                sFileName = s3GBCode.FixNull(If(myExec.ExecuteScalar, ""))
                '''''''''''''''''''''''''''''''''''''''''
                '' Get sub report parameters
                ''
                mySQLString = _
                    "SELECT * FROM agREPORTSUBS " & _
                    "RIGHT OUTER JOIN agREPORTSUBPARAM ON " & _
                    "agREPORTSUBS.SYSREPORTSUBS = agREPORTSUBPARAM.SYSREPORTSUBS " & _
                    "LEFT OUTER JOIN agREPORTS ON " & _
                    "agREPORTSUBS.iPARENTREPORT=agREPORTS.SYSREPORTS " & _
                    "RIGHT OUTER JOIN agREPORTPARAMETERS ON " & _
                    "agREPORTSUBPARAM.SYSREPORTPARAMETERS = agREPORTPARAMETERS.SYSREPORTPARAMETERS " & _
                    "WHERE agREPORTS.SYSREPORTS=" & Split(CStr(myReport.Tag), ",")(0) & " AND agREPORTSUBS.sCONTROLNAME='" & s3GBCode.CheckString(myRepControl.Name) & "'"
                rsTemp = New ADODB.Recordset
                ' A keyset cursor is used so that RecordCount returns the real row count checked
                ' below.
                rsTemp.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                If rsTemp.RecordCount > 0 Then
                    Dim sTemp As String = ""
                    Dim sSQL As String = ""
                    rsTemp.MoveFirst()
                    While Not rsTemp.EOF
                        Dim calcInner As New CalculatedField
                        ' Each parameter row becomes eight comma-joined parts: the literal
                        ' "Parameter", then the ID, table, actual field name, display field,
                        ' operator, value type and value. For example:
                        ' "Parameter,7,Orders,dtDATE,Date,>=,Date,01/01". The same string goes
                        ' into Name and DisplayName, so the field carries data only in its name.
                        sSQL = "Parameter," & _
                                rsTemp.Fields("SYSREPORTPARAMETERS").Value.ToString & "," & _
                                rsTemp.Fields("sFIELDTABLE").Value.ToString & "," & _
                                rsTemp.Fields("sACTFIELDNAME").Value.ToString & "," & _
                                rsTemp.Fields("sFRFIELD").Value.ToString & "," & _
                                rsTemp.Fields("sOP").Value.ToString & "," & _
                                s3GBCode.FixNull(rsTemp.Fields("sVALTYPE").Value) & "," & _
                                s3GBCode.FixNull(rsTemp.Fields("sVAL").Value)
                        sTemp = sSQL
                        calcInner.Name = sTemp
                        calcInner.DisplayName = sTemp
                        myRep.CalculatedFields.Add(calcInner)
                        rsTemp.MoveNext()
                    End While
                End If
                ' The recordset must be closed before the same object is opened again for the
                ' statics query.
                rsTemp.Close()

                '''''''''''''''''''''''''''''''''''''''''
                '' Get sub report Statics
                ''
                mySQLString = _
                        "SELECT agREPORTSUBSTATIC.SYSREPORTSTATIC, " & _
                        "agREPORTSUBSTATIC.sVAL, " & _
                        "agREPORTSUBSTATIC.sVALTYPE FROM " & _
                        "agREPORTSUBSTATIC LEFT OUTER JOIN " & _
                        "agREPORTSUBS ON " & _
                        "agREPORTSUBSTATIC.SYSREPORTSUBS = agREPORTSUBS.SYSREPORTSUBS WHERE " & _
                        "agREPORTSUBS.iPARENTREPORT=" & Split(CStr(myReport.Tag), ",")(0) & " AND agREPORTSUBS.sCONTROLNAME='" & s3GBCode.CheckString(myRepControl.Name) & "'"
                ' Statics are chosen by the subreport's own parent ID and control name, without
                ' joining agREPORTS as the parameter query does.
                rsTemp.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                If rsTemp.RecordCount > 0 Then
                    Dim sString As String = ""
                    rsTemp.MoveFirst()
                    Dim sStaticString2 As String 'resultant string
                    While Not rsTemp.EOF
                        Dim sStaticName As String = ""
                        ' The static's name comes from agREPORTSTATIC in a separate query per row.
                        ' A missing or null name leaves the name part empty.
                        myExecString = "SELECT sNAME FROM agREPORTSTATIC WHERE SYSREPORTSTATIC=" & rsTemp.Fields("SYSREPORTSTATIC").Value.ToString
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        Dim temp As Object
                        temp = myExec.ExecuteScalar
                        If Not temp Is Nothing Then
                            If Not temp Is DBNull.Value Then
                                sStaticName = temp.ToString
                            End If
                        End If
                        Dim insideStat As New CalculatedField
                        ' Static descriptors have five parts: "Static", static ID, name, value
                        ' type and value. For example: "Static,3,Rate,Number,1.5".
                        sStaticString2 = "Static," & _
                             rsTemp.Fields("SYSREPORTSTATIC").Value.ToString & "," & sStaticName & "," & _
                             rsTemp.Fields("sVALTYPE").Value.ToString & "," & _
                             rsTemp.Fields("sVAL").Value.ToString
                        sString = sStaticString2
                        insideStat.Name = sString
                        insideStat.DisplayName = sString
                        myRep.CalculatedFields.Add(insideStat)
                        rsTemp.MoveNext()
                    End While
                End If
                rsTemp.Close()
                ' The Tag is given the same "ID,name" layout the main report Tag is read with,
                ' here holding the subreport's own report ID.
                myRep.Tag = idID.ToString & "," & sFileName
                myRep.Name = sFileName
            End If
            myRepControl.ReportSource = myRep
        End If
    End Sub

    ''' <summary>
    ''' Binds the main report's parameter definitions to the parameter grid, using the report ID
    ''' from the first Tag item.
    ''' </summary>
    Private Sub OpenParameters()
        'we load up all the correct things here; subreports, params, statics and formula
        ''
        'Load the params into the array
        Try
            myReportParamTable = New DataTable("Report Parameters")
            mySQLString = "SELECT sACTFIELDNAME, sFIELDTABLE, sFRFIELD, sDATATYPE, sOP FROM agREPORTPARAMETERS LEFT OUTER JOIN agREPORTS ON " & _
                            "agREPORTPARAMETERS.SYSREPORTS = agREPORTS.SYSREPORTS " & _
                            "WHERE agREPORTS.SYSREPORTS=" & Split(CStr(myReport.Tag), ",")(0)
            Dim daTemp As New OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            ' The column names used below must come back from this query, or the Columns lookup
            ' fails and the Catch shows the error message.
            daTemp.Fill(myReportParamTable)
            gridReportParam.DataSource = myReportParamTable
            ' The actual field name and the data type are kept in the table but hidden, so later
            ' code can still read them from the bound rows.
            gridViewReportParam.Columns("sACTFIELDNAME").Visible = False
            gridViewReportParam.Columns("sFIELDTABLE").Caption = "Table"
            gridViewReportParam.Columns("sFRFIELD").Caption = "Field"
            gridViewReportParam.Columns("sOP").Caption = "Operation"
            gridViewReportParam.Columns("sDATATYPE").Visible = False
            ' Only the operation column gets the repoParamOp editor; the other visible columns
            ' show their values as loaded.
            gridViewReportParam.Columns("sOP").ColumnEdit = repoParamOp
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error loading the report parameters", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the report's static values into the static grid and the calculation combo, and gives
    ''' myReportStatic one column per static.
    ''' </summary>
    Private Sub OpenStaticValues()
        Try
            myStaticTable = New DataTable("Static")
            'clear combo
            comboCalcStatic.Properties.Items.Clear()
            mySQLString = "SELECT * FROM agREPORTSTATIC WHERE SYSREPORTS=" & Split(CStr(myReport.Tag), ",")(0)
            Dim daTemp2 As New OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            daTemp2.Fill(myStaticTable)
            Dim myExtraColumn2 As New DataColumn
            myExtraColumn2.DataType = GetType(Object)
            myExtraColumn2.ColumnName = "Value"
            myExtraColumn2.Caption = "Value"
            ' An extra untyped, hidden "Value" column is added after Fill, so each static row has
            ' a slot to hold a value the database does not supply.
            myStaticTable.Columns.Add(myExtraColumn2)
            gridStatic.DataSource = myStaticTable
            gridviewStatic.RefreshData()
            gridviewStatic.Columns("Value").Visible = False
            gridviewStatic.Columns("SYSREPORTSTATIC").Visible = False
            gridviewStatic.Columns("sNAME").Caption = "Name"
            gridviewStatic.Columns("SYSREPORTS").Visible = False
            Dim x As Integer = 0
            Dim i As Integer = myStaticTable.Rows.Count - 1
            For x = 0 To i

                Dim myExtraColumn As New DataColumn
                ' The column name is "@" plus the static name, so a static named Rate becomes the
                ' column @Rate. If myReportStatic already has that column,
                ' DataColumnCollection.Add throws and the Catch ends the loop, leaving the rest of
                ' the statics out of both the table and the combo.
                myExtraColumn.ColumnName = "@" + myStaticTable.Rows(x).Item("sNAME")
                myExtraColumn.Caption = "@" + myStaticTable.Rows(x).Item("sNAME")
                myExtraColumn.DataType = GetType(Object)
                myReportStatic.Columns.Add(myExtraColumn)
                comboCalcStatic.Properties.Items.Add(myStaticTable.Rows(x).Item("sNAME"))
            Next
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error loading the report static values", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds an if-statement from its agREPORTFORMULAE row. The else part comes from the row's
    ''' own if-fields, and the conditions are the formulas whose iPARENT is this row's ID. Any error
    ''' is swallowed, so callers may get a partly filled statement.
    ''' </summary>
    Public Function GetStatement(ByVal iStateID As Long) As IfStatement
        Dim myState As New IfStatement
        Try
            myState.sElse = GetIfThen(iStateID)
            myState.StatementName = GetDataField("agREPORTFORMULAE", "sSTATEMENTNAME", "SYSREPORTFORMULAE=" & iStateID.ToString)
            Dim colTemp As ArrayList
            Dim sSQLString As String
            ' Child formulas are read in the order the recordset returns them. Each one is fully
            ' resolved through GetFormula, operations included, before the next is read.
            sSQLString = "SELECT SYSREPORTFORMULAE FROM agREPORTFORMULAE WHERE iPARENT=" & iStateID.ToString
            colTemp = New ArrayList
            Dim rsTemp As New ADODB.Recordset
            rsTemp.Open(sSQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rsTemp.RecordCount > 0 Then
                rsTemp.MoveFirst()
                While Not rsTemp.EOF
                    Dim iFormID As Long = rsTemp.Fields("SYSREPORTFORMULAE").Value
                    Dim iFormula As Formula
                    iFormula = GetFormula(iFormID)
                    colTemp.Add(iFormula)
                    rsTemp.MoveNext()
                End While
            End If
            rsTemp.Close()
            myState.Conditions = colTemp
        Catch ex As Exception

        End Try
        Return myState
    End Function

    ''' <summary>
    ''' Fills a Formula from two scalar reads of the same row, its operations and its then part.
    ''' Null name or text goes through FixNull, and an error leaves whatever was already set.
    ''' </summary>
    Public Function GetFormula(ByVal iFormulaID As Long) As Formula
        Dim myFormula As New Formula
        Try
            ' myExec and myExecString are shared across the form and reused by the nested calls,
            ' so every read sets CommandText and Connection right before executing.
            myExecString = "SELECT sFORMULANAME FROM agREPORTFORMULAE WHERE SYSREPORTFORMULAE=" & iFormulaID.ToString
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            Dim sName As String = s3GBCode.FixNull(myExec.ExecuteScalar)
            myFormula.FormulaName = sName
            '''''
            myExecString = "SELECT sTEXT FROM agREPORTFORMULAE WHERE SYSREPORTFORMULAE=" & iFormulaID.ToString
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            Dim sText As String = s3GBCode.FixNull(myExec.ExecuteScalar)
            myFormula.sText = sText
            ' The operations may call GetFormula and GetStatement again, which assumes the
            ' references form a tree. A formula that leads back to one of its ancestors keeps
            ' recursing.
            myFormula.Operations = GetOperations(iFormulaID)
            myFormula.sThen = GetIfThen(iFormulaID)
        Catch ex As Exception

        End Try
        Return myFormula
    End Function

    ''' <summary>
    ''' Returns the Operation objects whose iPARENT is the given formula ID. Each operation holds
    ''' any of a field, total, nested formula, operator, brackets, condition, text and static value,
    ''' depending on which columns are not null.
    ''' </summary>
    Public Function GetOperations(ByVal iFormulaID As Long) As ArrayList
        'we already have the formula ID
        Dim myOpArray As New ArrayList
        ' This local declaration hides the form field of the same name, so this query text is not
        ' replaced by recursive calls.
        Dim mySQLString As String = "SELECT * FROM agREPORTOPERATIONS WHERE iPARENT=" & iFormulaID.ToString
        Dim rsTemp As New ADODB.Recordset
        Dim rsFormulas As New ADODB.Recordset
        Dim sSQLText As String = ""
        Try
            rsTemp.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rsTemp.RecordCount > 0 Then
                rsTemp.MoveFirst()
                While Not rsTemp.EOF
                    Dim ifOperate As New Operation
                    If Not rsTemp.Fields("iNUMBER").Value Is DBNull.Value Then
                        ' The number is stored as text, and left unset when the column is null.
                        ifOperate.Number = rsTemp.Fields("iNUMBER").Value.ToString
                    End If
                    'If we have all the field or else nothing
                    If Not (rsTemp.Fields("sFIELDNAME").Value Is DBNull.Value Or _
                        rsTemp.Fields("sFIELDTABLE").Value Is DBNull.Value Or _
                        rsTemp.Fields("sFIELDFRNAME").Value Is DBNull.Value) Then
                        'we have a field
                        Dim myOPField As New Field
                        myOPField.ActName = rsTemp.Fields("sFIELDNAME").Value
                        myOPField.Name = CStr(rsTemp.Fields("sFIELDFRNAME").Value)
                        myOPField.Table = CStr(rsTemp.Fields("sFIELDTABLE").Value)
                        ifOperate.Field = myOPField
                        ' Every complete field found is also recorded against the formula ID
                        ' through AddFieldToFormulaArray.
                        AddFieldToFormulaArray(myOPField.ActName, myOPField.Table, myOPField.Name, iFormulaID)
                    End If
                    If Not (rsTemp.Fields("iTOTAL").Value Is DBNull.Value) Then
                        'We have a total
                        Dim myOpTotal As RunningTotal = GetTotal(rsTemp.Fields("iTOTAL").Value)
                        ifOperate.Total = myOpTotal
                    End If
                    If Not (rsTemp.Fields("iFORMULA").Value Is DBNull.Value) Then
                        'We have a formula
                        Dim myFormula As New DocFormula
                        sSQLText = "SELECT * FROM agREPORTFORMULAE WHERE SYSREPORTFORMULAE=" & rsTemp.Fields("iFORMULA").Value.ToString
                        ' rsFormulas is reused for each row and closed at the end of each branch,
                        ' which lets it be opened again on the next iteration.
                        rsFormulas.Open(sSQLText, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                        If rsFormulas.RecordCount > 0 Then
                            rsFormulas.MoveFirst()
                            ' A row with a formula name becomes a nested Formula, and a row with a
                            ' statement name becomes a nested statement. A row may fill both. The
                            ' ID is set as long as the row exists.
                            If Not (rsFormulas.Fields("sFORMULANAME").Value Is DBNull.Value) Then
                                myFormula.Formula = GetFormula(rsFormulas.Fields("SYSREPORTFORMULAE").Value)
                            End If
                            If Not (rsFormulas.Fields("sSTATEMENTNAME").Value Is DBNull.Value) Then
                                myFormula.Statement = GetStatement(rsFormulas.Fields("SYSREPORTFORMULAE").Value)
                                myFormula.Statement.StatementName = CStr(rsFormulas.Fields("sSTATEMENTNAME").Value)
                            End If
                            myFormula.ID = CLng(rsFormulas.Fields("SYSREPORTFORMULAE").Value)
                        End If
                        rsFormulas.Close()
                        ifOperate.myFormula = myFormula
                    End If
                    If Not rsTemp.Fields("sOPERATION").Value Is DBNull.Value Then
                        ifOperate.m = CStr(rsTemp.Fields("sOPERATION").Value)
                    End If
                    ' The bracket flags are converted without a null check, so a null raises an
                    ' exception. The Catch then ends the loop and returns the operations read so
                    ' far.
                    ifOperate.LBracket = CBool(rsTemp.Fields("bLBRACKET").Value)
                    ifOperate.RBracket = CBool(rsTemp.Fields("bRBRACKET").Value)
                    If Not rsTemp.Fields("sCONDITION").Value Is DBNull.Value Then
                        ifOperate.Condition = CStr(rsTemp.Fields("sCONDITION").Value)
                    End If
                    If Not rsTemp.Fields("sTEXT").Value Is DBNull.Value Then
                        ifOperate.Text = CStr(rsTemp.Fields("sTEXT").Value)
                    End If
                    If Not rsTemp.Fields("iSTATIC").Value Is DBNull.Value Then
                        Dim myStaticValue As New s3GBCode.StaticValue
                        myStaticValue.ID = CLng(rsTemp.Fields("iSTATIC").Value)
                        myExecString = "SELECT sNAME FROM agREPORTSTATIC WHERE SYSREPORTSTATIC=" & rsTemp.Fields("iSTATIC").Value.ToString
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ' An unknown static ID or a null name gives the static an empty name, but
                        ' it is still attached with its ID.
                        myStaticValue.Name = s3GBCode.FixNull(If(myExec.ExecuteScalar, ""))
                        ifOperate.opStaticValue = myStaticValue
                    End If
                    myOpArray.Add(ifOperate)
                    rsTemp.MoveNext()
                End While
            End If
            rsTemp.Close()
        Catch ex As Exception

        Finally
            ' After the normal Close the state is already closed, so this only closes the
            ' recordset when an exception left it open.
            If rsTemp.State = ADODB.ObjectStateEnum.adStateOpen Then rsTemp.Close()
        End Try

        Return myOpArray
    End Function

    ''' <summary>
    ''' Reads the if-part of one agREPORTFORMULAE row: a literal value, a field, a total and a
    ''' formula reference. When no row matches or an error occurs, an empty ifThen is returned.
    ''' </summary>
    Public Function GetIfThen(ByVal iFormulaID As Long) As ifThen
        Dim ifThen As New ifThen
        Try
            Dim sSQLText As String = ""
            Dim rsTemp As New ADODB.Recordset
            Dim i As Integer = 0
            Dim rsIF As New ADODB.Recordset
            Dim sSQLString As String = "SELECT * FROM agREPORTFORMULAE WHERE SYSREPORTFORMULAE=" & iFormulaID.ToString
            rsIF.Open(sSQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rsIF.RecordCount > 0 Then
                rsIF.MoveFirst()
                If Not rsIF.Fields("sIFVALUE").Value Is DBNull.Value Then
                    ifThen.ifValue = CStr(rsIF.Fields("sIFVALUE").Value)
                End If
                ' The field is set only when all three name columns are present, matching the rule
                ' used for operation fields.
                If Not (rsIF.Fields("sIFFIELDNAME").Value Is DBNull.Value Or _
                    rsIF.Fields("sIFFIELDFRNAME").Value Is DBNull.Value Or _
                    rsIF.Fields("sIFFIELDTABLE").Value Is DBNull.Value) Then
                    Dim ifIfThenField As New Field
                    ifIfThenField.ActName = CStr(rsIF.Fields("sIFFIELDNAME").Value)
                    ifIfThenField.Name = CStr(rsIF.Fields("sIFFIELDFRNAME").Value)
                    ifIfThenField.Table = CStr(rsIF.Fields("sIFFIELDTABLE").Value)
                    ifThen.ifField = ifIfThenField
                    AddFieldToFormulaArray(ifIfThenField.ActName, ifIfThenField.Table, ifIfThenField.Name, iFormulaID)
                End If
                If Not rsIF.Fields("iIFTOTAL").Value Is DBNull.Value Then
                    ifThen.ifTotal = GetTotal(rsIF.Fields("iIFTOTAL").Value)
                End If
                If Not rsIF.Fields("iIFFORMULA").Value Is DBNull.Value Then
                    ' Only the formula's ID is stored here. Unlike in GetOperations, the
                    ' referenced formula is not loaded.
                    ifThen.ifFormula = CLng(rsIF.Fields("iIFFORMULA").Value)
                End If
            End If
            rsIF.Close()
        Catch ex As Exception

        End Try
        Return ifThen
    End Function

End Class
