' Saves a report's running totals, formulae, parameters and static values by deleting the report's
' existing rows in each table and inserting them again from the form's in-memory lists and tables.
' Every method takes the report key from myReport.Tag and sends each SQL statement through the
' shared myExec and myExecString over myDad.myOleConnection. Totals are written before formulae,
' because when blnIDChange and blnExistingReport both hold, formulae get new IDs and the total
' rows already inserted are repointed to them. Each method catches its own errors and shows a
' message box, and any statements that ran before the error are not undone here.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports System.Data.SqlClient
Imports System.Collections
Imports DevExpress
Imports System.Windows.Forms

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' For each total there is one INSERT, then UPDATE statements that fill only the columns its
    ''' type uses. When IDs are being regenerated, each formula gets a fresh seed ID. Every
    ''' in-memory and stored reference to its old ID is rewritten before that formula is inserted.
    ''' </summary>
    Private Sub SaveTotalsAndFormulas()
        Try
            ' The report key is the first comma-separated part of myReport.Tag, converted to Long,
            ' so a Tag of "12,abc" gives 12. A Tag that does not convert raises an error before
            ' any delete runs, and the Catch handles it.
            Dim iPARUID As Long = Split(myReport.Tag, ",")(0)

            ' The three deletes clear this report's totals, formulae and operations, so the loops
            ' below rebuild all of them from arrReportTotals and arrFormulae.
            myExecString = "DELETE FROM agREPORTTOTALS WHERE iREPORTID=" & iPARUID.ToString

            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()

            myExecString = "DELETE FROM agREPORTFORMULAE WHERE iREPORTID=" & iPARUID.ToString

            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()

            myExecString = "DELETE FROM agREPORTOPERATIONS WHERE iREPORTID=" & iPARUID.ToString

            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()

            'We are going through the total array which will contain details of all the totals - both running and report.
            'Running totals will have an entry within the field eval,reset etc - report totals will deliberately ensure 
            'that these fields are blank (or zero for numbers)
            For iAloop = 0 To arrReportTotals.Count - 1
                Dim myTot As ReportTotal = arrReportTotals.Item(iAloop)
                Dim myRunTot As RunningTotal = myTot.rTotal
                ' Rows of myTotalTable are indexed in step with arrReportTotals, so row iAloop
                ' holds the ID of total iAloop. A new seed is written there before the next line
                ' reads it back.
                If blnIDChange And blnExistingReport Then
                    myTotalTable.Rows.Item(iAloop).Item("Total ID") = s3GBCode.GetNewSeed(myDad)
                End If
                'Populate the report total array table
                Dim iSYSTotalID As Long = myTotalTable.Rows.Item(iAloop).Item("Total ID")

                ' The INSERT carries only the type columns. The field, formula, evaluation and
                ' reset columns are filled by the UPDATE statements keyed on iSYSTotalID below, so
                ' an EvalType or ResetType that matches no case leaves those columns as the INSERT
                ' left them.
                myExecString = "INSERT INTO agREPORTTOTALS (SYSREPORTTOTALS,iREPORTID,sTYPE,sRESETTYPE,sEVALTYPE) VALUES (" & _
                    iSYSTotalID.ToString & "," & _
                    iPARUID.ToString & ",'" & _
                    s3GBCode.CheckString(myRunTot.Type) & "','" & _
                    s3GBCode.CheckString(myRunTot.ResetType) & "','" & _
                    s3GBCode.CheckString(myRunTot.EvalType) & "')"

                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()

                ' A formula ID of 0 marks a total over a field, so the row links to
                ' SYSREPORTFIELDS. Any other value links it to SYSREPORTFORMULAE instead, and only
                ' one of the two links is written.
                If myRunTot.iFormulaID = 0 Then
                    'The total is a running total
                    myExecString = "UPDATE agREPORTTOTALS SET SYSREPORTFIELDS=" & myRunTot.iFieldID.ToString & " WHERE SYSREPORTTOTALS=" & iSYSTotalID.ToString

                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                Else
                    'The total is a single formula running total.
                    myExecString = "UPDATE agREPORTTOTALS SET SYSREPORTFORMULAE=" & myRunTot.iFormulaID.ToString & " WHERE SYSREPORTTOTALS=" & iSYSTotalID.ToString

                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                End If

                ' Each evaluation mode writes only its own columns: the field's ActName, Name and
                ' Table for a field change, the group for a group change, or the formula ID for a
                ' formula.
                Select Case myRunTot.EvalType
                    Case "Change Of Field"
                        myExecString = "UPDATE agREPORTTOTALS SET sEVALFIELDNAME='" & s3GBCode.CheckString(myRunTot.EvalField.ActName) & "', sEVALFIELDFRNAME='" & s3GBCode.CheckString(myRunTot.EvalField.Name) & "', sEVALFIELDTABLE='" & s3GBCode.CheckString(myRunTot.EvalField.Table) & "' WHERE SYSREPORTTOTALS=" & iSYSTotalID.ToString

                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                    Case "Change Of Group"
                        myExecString = "UPDATE agREPORTTOTALS SET sEVALGROUP='" & s3GBCode.CheckString(myRunTot.EvalGroup) & "' WHERE SYSREPORTTOTALS=" & iSYSTotalID.ToString

                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                    Case "Formula"
                        myExecString = "UPDATE agREPORTTOTALS SET iEVALFORMULA=" & myRunTot.EvalFormula.ToString & " WHERE SYSREPORTTOTALS=" & iSYSTotalID.ToString

                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                End Select

                ' Reset settings follow the same three cases as the evaluation settings, writing
                ' to the matching sRESET columns or to iRESETFORMULA.
                Select Case myRunTot.ResetType
                    Case "Change Of Field"
                        myExecString = "UPDATE agREPORTTOTALS SET sRESETFIELDNAME='" & s3GBCode.CheckString(myRunTot.ResetField.ActName) & "', sRESETFIELDFRNAME='" & s3GBCode.CheckString(myRunTot.ResetField.Name) & "', sRESETFIELDTABLE='" & s3GBCode.CheckString(myRunTot.ResetField.Table) & "' WHERE SYSREPORTTOTALS=" & iSYSTotalID.ToString

                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                    Case "Change Of Group"
                        myExecString = "UPDATE agREPORTTOTALS SET sRESETGROUP='" & s3GBCode.CheckString(myRunTot.ResetGroup) & "' WHERE SYSREPORTTOTALS=" & iSYSTotalID.ToString

                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                    Case "Formula"
                        myExecString = "UPDATE agREPORTTOTALS SET iRESETFORMULA=" & myRunTot.ResetFormula.ToString & " WHERE SYSREPORTTOTALS=" & iSYSTotalID.ToString

                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                End Select
            Next

            Dim blnFound As Boolean = False

            Dim i As Integer = 0
            ' This loop runs after every total row has been inserted, and the renumbering depends
            ' on that order: the UPDATE below can only repoint total rows that already exist with
            ' the old formula ID.
            For iAloop = 0 To arrFormulae.Count - 1
                Dim docFormula As DocFormula = arrFormulae(iAloop)
                arrFormulae.Item(iAloop) = docFormula
                ' Formulae are renumbered one at a time. The current formula takes its new ID only
                ' after every total, operation, Then part and Else part that names the old ID has
                ' been rewritten.
                If blnIDChange And blnExistingReport Then
                    'The new value of the SYSREPORTFORMULAE has been creactd at the report level - pass üit back and
                    'insert the new value into the truncated tabled.
                    Dim iNewFormulaID As Long = s3GBCode.GetNewSeed(myDad)

                    ' With an old ID of 40 and a new ID of 95, every total row of this report
                    ' linked to formula 40 is relinked to 95. The iREPORTID filter limits the
                    ' change to this report.
                    myExecString = "UPDATE agREPORTTOTALS SET SYSREPORTFORMULAE=" & iNewFormulaID.ToString & " WHERE SYSREPORTFORMULAE=" & docFormula.ID.ToString & " AND iREPORTID=" & iPARUID.ToString

                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                    For i = 0 To arrReportTotals.Count - 1
                        Dim myTot As ReportTotal = arrReportTotals.Item(i)

                        ' Evaluation and reset links are checked separately, so a total that uses
                        ' the same formula for both has both updated. The row key comes from
                        ' myTotalTable row i, which relies on the same parallel ordering as the
                        ' insert loop.
                        If myTot.rTotal.EvalFormula = docFormula.ID Then
                            myTot.rTotal.EvalFormula = iNewFormulaID

                            myExecString = "UPDATE agREPORTTOTALS SET iEVALFORMULA=" & myTot.rTotal.EvalFormula.ToString & " WHERE SYSREPORTTOTALS=" & myTotalTable.Rows.Item(i).Item("Total ID").ToString

                            myExec.CommandText = myExecString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()
                        End If

                        If myTot.rTotal.ResetFormula = docFormula.ID Then
                            myTot.rTotal.ResetFormula = iNewFormulaID

                            myExecString = "UPDATE agREPORTTOTALS SET iRESETFORMULA=" & myTot.rTotal.ResetFormula.ToString & " WHERE SYSREPORTTOTALS=" & myTotalTable.Rows.Item(i).Item("Total ID").ToString

                            myExec.CommandText = myExecString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()
                        End If
                    Next i

                    Dim blnCondChanged As Boolean = False
                    Dim p As Integer = 0
                    Dim m As Integer = 0
                    ' Every formula is scanned, including the one being renumbered, because any of
                    ' them may use the old ID as an operand, a Then target or an Else target.
                    For i = 0 To arrFormulae.Count - 1
                        'Ok we need to check through all the formulae within the system for the current formula id.
                        'There may be occasions where the formula is used as a condition within an alternative if statement - this
                        'means that any changed formula ID needs to be updated there...
                        blnCondChanged = False
                        Dim myFormula As DocFormula = arrFormulae.Item(i)

                        ' A set FormulaName marks a plain formula, whose operations are scanned
                        ' directly. Any other entry is a statement: each condition's operations
                        ' and its Then part are scanned, then the statement's Else part.
                        If Not myFormula.Formula.FormulaName Is Nothing Then
                            For p = 0 To myFormula.Formula.Operations.Count - 1
                                Dim myOp As Operation = myFormula.Formula.Operations.Item(p)
                                If myOp.myFormula.ID = docFormula.ID Then
                                    myOp.myFormula.ID = iNewFormulaID
                                    ' Writing myOp back into the list keeps the edit whether
                                    ' Operation is a value type or a reference type.
                                    myFormula.Formula.Operations.Item(p) = myOp
                                    blnCondChanged = True
                                End If
                            Next p
                        Else
                            Dim ifStat As IfStatement = myFormula.Statement
                            For m = 0 To ifStat.Conditions.Count - 1
                                Dim myCond As Formula = ifStat.Conditions.Item(m)
                                For p = 0 To myCond.Operations.Count - 1
                                    Dim myOp As Operation = myCond.Operations.Item(p)
                                    If myOp.myFormula.ID = docFormula.ID Then
                                        myOp.myFormula.ID = iNewFormulaID
                                        blnCondChanged = True
                                        myCond.Operations.Item(p) = myOp
                                        'There's a change so record it....
                                    End If
                                Next p
                                ' A Then or Else formula of 0 means no formula is linked, so it is
                                ' never treated as a match.
                                If myCond.sThen.ifFormula <> 0 And myCond.sThen.ifFormula = docFormula.ID Then
                                    blnCondChanged = True
                                    myCond.sThen.ifFormula = iNewFormulaID
                                End If

                                ifStat.Conditions.Item(m) = myCond
                            Next
                            If ifStat.sElse.ifFormula <> 0 And ifStat.sElse.ifFormula = docFormula.ID Then
                                blnCondChanged = True
                                ifStat.sElse.ifFormula = iNewFormulaID
                            End If
                        End If
                        If blnCondChanged Then
                            'The formula contains the old formula id - once we've changed it all....
                            arrFormulae.Item(i) = myFormula
                            Dim myDocFormi As Integer
                            myDocFormi = 0
                            ' Only the first view entry with the same ID receives the updated
                            ' copy. blnCondChanged doubles as this loop's stop flag, so it is
                            ' cleared once the copy is made.
                            Do While myDocFormi < arrFormulaeView.Count And blnCondChanged
                                Dim myDocFormula As DocFormula = arrFormulaeView.Item(myDocFormi)
                                If myDocFormula.ID = myFormula.ID Then
                                    arrFormulaeView.Item(myDocFormi) = myFormula
                                    blnCondChanged = False
                                End If
                                myDocFormi += 1
                            Loop
                        End If
                    Next

                    'End of change condition formula bit..
                    docFormula.ID = iNewFormulaID
                    ' Storing docFormula back at iAloop means arrFormulae holds the new ID, and
                    ' the insert below writes that new ID.
                    arrFormulae.Item(iAloop) = docFormula
                    Dim myFormulaCounter As Integer = 0
                    blnFound = False
                    Do While myFormulaCounter < arrFormulaeView.Count And Not blnFound
                        Dim myFor As DocFormula = arrFormulaeView.Item(myFormulaCounter)
                        If myFor.ID = docFormula.ID Then
                            arrFormulaeView.Item(myFormulaCounter) = docFormula
                            blnFound = True
                        End If
                        myFormulaCounter += 1
                    Loop
                End If

                'Populate the formulae tables.
                If Not docFormula.Formula.FormulaName Is Nothing Then
                    ' A plain formula goes to InsertFormula with -1 as the parent argument.
                    ' Statement conditions below pass the statement's own ID in that position.
                    InsertFormula(docFormula.Formula, iPARUID, -1, docFormula.Visible, docFormula.ID, docFormula.topFormula)
                Else
                    'Any number of things - but it'll be an IF statement so loop through and populate the tbales appropriately
                    'IF Conditions agRSIFCONDITIONS(SYSRSIFCONDITIONS, iRSFIELDS, iRSFORMULAE, sCONDFIELDFRNAME, sCONDFIELDTABLE,
                    'sCONDFIELDNAME, sCONDOPERATOR, dblCONDVALUE, iTHENFORMULA, sTHENVALUE)
                    'We actually need to do the insert here with this sort of query....
                    Dim iMyRSFormulaID As Long
                    ' A statement keeps its own ID as its agREPORTFORMULAE key. bVIEW stores the
                    ' text form of Visible.
                    iMyRSFormulaID = docFormula.ID

                    myExecString = "INSERT INTO agREPORTFORMULAE (SYSREPORTFORMULAE, sSTATEMENTNAME, iREPORTID, bVIEW) VALUES (" & iMyRSFormulaID.ToString & ",'" & s3GBCode.CheckString(docFormula.Statement.StatementName) & "'," & iPARUID.ToString & ",'" & docFormula.Visible.ToString & "')"

                    ExecCommand(myExecString)

                    ' Each Else part is written only when it is set: a field when ActName is not
                    ' Nothing, a formula, total or static value when its ID is nonzero, and a
                    ' value when it is not Nothing. Parts that are not set leave their columns as
                    ' the INSERT left them.
                    If Not docFormula.Statement.sElse.ifField.ActName Is Nothing Then
                        myExecString = "UPDATE agREPORTFORMULAE SET sIFFIELDNAME='" & s3GBCode.CheckString(docFormula.Statement.sElse.ifField.ActName) & "', sIFFIELDFRNAME='" & s3GBCode.CheckString(docFormula.Statement.sElse.ifField.Name) & "', sIFFIELDTABLE='" & s3GBCode.CheckString(docFormula.Statement.sElse.ifField.Table) & "' WHERE SYSREPORTFORMULAE=" & iMyRSFormulaID.ToString

                        ExecCommand(myExecString)
                    End If
                    'Statement Formulae - only relevant if statement - isn't that nice?
                    If docFormula.Statement.sElse.ifFormula <> 0 Then
                        myExecString = "UPDATE agREPORTFORMULAE SET iIFFORMULA=" & docFormula.Statement.sElse.ifFormula.ToString & " WHERE SYSREPORTFORMULAE=" & iMyRSFormulaID.ToString

                        ExecCommand(myExecString)
                    End If
                    ' A total counts as set when either its field ID or its formula ID is nonzero.
                    ' GetTotalID turns it into the value stored in iIFTOTAL.
                    If docFormula.Statement.sElse.ifTotal.iFieldID <> 0 Or docFormula.Statement.sElse.ifTotal.iFormulaID <> 0 Then
                        myExecString = "UPDATE agREPORTFORMULAE SET iIFTOTAL=" & GetTotalID(docFormula.Statement.sElse.ifTotal).ToString & " WHERE SYSREPORTFORMULAE=" & iMyRSFormulaID.ToString
                        ExecCommand(myExecString)
                    End If
                    If Not docFormula.Statement.sElse.ifValue Is Nothing Then
                        myExecString = "UPDATE agREPORTFORMULAE SET sIFVALUE='" & s3GBCode.CheckString(docFormula.Statement.sElse.ifValue) & "' WHERE SYSREPORTFORMULAE=" & iMyRSFormulaID.ToString
                        ExecCommand(myExecString)
                    End If
                    If docFormula.Statement.sElse.ifStatic.ID <> 0 Then
                        myExecString = "UPDATE agREPORTFORMULAE SET iIFSTATIC=" & docFormula.Statement.sElse.ifStatic.ID.ToString & " WHERE SYSREPORTFORMULAE=" & iMyRSFormulaID.ToString
                        ExecCommand(myExecString)
                    End If

                    Dim iCond As Integer
                    For iCond = 0 To docFormula.Statement.Conditions.Count - 1
                        Dim myResF As Formula = docFormula.Statement.Conditions.Item(iCond)
                        ' Each condition is saved as its own formula row under the statement, with
                        ' visibility False. Each condition draws a fresh seed ID on every save.
                        InsertFormula(myResF, iPARUID, iMyRSFormulaID, False, s3GBCode.GetNewSeed(myDad), docFormula.topFormula)
                    Next

                End If

            Next
            ' This flag is cleared only when the whole save completes. After an error it stays
            ' set, so the next save renumbers again.
            blnIDChange = False
        Catch ex As Exception
            ' Any failure inside the Try ends here, whether from a bad Tag or from a statement
            ' that fails. Statements that already ran stay as executed.
            s3GBCode.cMsgBoxOK("OK", "There was an error saving the report's running totals and formulae", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every parameter row for the report key, then inserts one row per entry in
    ''' arrParamSave, each with a new seed ID. When arrParamSave is empty, the report is left with
    ''' no parameters.
    ''' </summary>
    Private Sub SaveParameters()
        'The save parameters are saved into the agREPORTPARAMETERS table.
        Try
            Dim iPARUID As Long = Split(myReport.Tag, ",")(0)

            myExecString = "DELETE FROM agREPORTPARAMETERS WHERE SYSREPORTS=" & iPARUID.ToString

            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
            Dim myParam As s3GBCode.Parameter
            For i As Integer = 0 To arrParamSave.Count - 1
                myParam = arrParamSave.Item(i)

                ' The data type is looked up using the part of sActField before its first
                ' underscore, so "AMOUNT_2" looks up column AMOUNT in sTable. An sActField with no
                ' underscore is used whole.
                myExecString = "INSERT INTO agREPORTPARAMETERS (SYSREPORTPARAMETERS, SYSREPORTS, sACTFIELDNAME, sFIELDTABLE, sFRFIELD, sDATATYPE, sOP) VALUES (" & s3GBCode.GetNewSeed(myDad).ToString & "," & iPARUID.ToString & ",'" & s3GBCode.CheckString(myParam.sActField) & "','" & s3GBCode.CheckString(myParam.sTable) & "','" & s3GBCode.CheckString(myParam.sFrField) & "','" & s3GBCode.CheckString(GetColumnDataType(myParam.sTable, Split(myParam.sActField, "_")(0))) & "','" & s3GBCode.CheckString(myParam.sOperation) & "')"


                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            Next
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error saving the report parmeters", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites agREPORTSTATIC from myStaticTable, keeping each row's own SYSREPORTSTATIC instead
    ''' of drawing a new seed. As a result, static IDs stored with formulae, such as iIFSTATIC,
    ''' still match after the save.
    ''' </summary>
    Private Sub SaveReportStatic()
        Try
            Dim iPARUID As Long = Split(myReport.Tag, ",")(0)

            myExecString = "DELETE FROM agREPORTSTATIC WHERE SYSREPORTS=" & iPARUID.ToString

            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
            Dim myRow As DataRow
            ' After the delete, an empty myStaticTable leaves the report with no static values.
            For i As Integer = 0 To myStaticTable.Rows.Count - 1
                myRow = myStaticTable.Rows.Item(i)

                myExecString = "INSERT INTO agREPORTSTATIC (SYSREPORTSTATIC, sNAME, SYSREPORTS) VALUES (" & myStaticTable.Rows.Item(i).Item("SYSREPORTSTATIC").ToString & ",'" & s3GBCode.CheckString(myRow.Item("sNAME").ToString) & "'," & iPARUID.ToString & ")"


                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            Next
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error saving the report's static values", "Error", False, False)
        End Try
    End Sub
End Class
