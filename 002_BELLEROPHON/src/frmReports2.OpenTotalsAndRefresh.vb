' Loads a report's running totals and formulae from the database into in-memory lists, data tables
' and combo boxes, and rebuilds the list of subreports. OpenTotalsAndFormulas takes the report ID
' from the first comma-separated part of myReport.Tag. It reads that report's totals into
' arrReportTotals and myTotalTable, then its formulae into arrFormulae and myFormulaTable, with
' viewable ones also going to arrFormulaeView and myFormulaViewTable. It then adds one
' myReportTotals column per total before calling DisplayRunningTotal and UpdateTotals.
' AddFieldToFormulaArray keeps arrFormulaFields free of repeated fields, and RefreshReport walks
' every band to refresh and collect subreports.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList
Imports ADODB
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the two combo boxes are cleared here; arrReportTotals, arrFormulae, arrFormulaeView and
    ''' the data tables are appended to.
    ''' </summary>
    Private Sub OpenTotalsAndFormulas()
        Dim rsTotals As Recordset
        Dim rsFormulas As Recordset
        Dim newColumn As DataColumn
        Dim newFormulaRow As DataRow
        Dim iLoop As Integer
        Dim newFormula As DocFormula

        Try
            ' Stays True for the whole load and is reset in Finally whether the load succeeds or
            ' fails.
            blnOpenTotalsAndFormulae = True
            iLoop = 0

            comboCalcTotal.Properties.Items.Clear()
            comboCalcFormulae.Properties.Items.Clear()


            ' agREPORTFORMULAE_1 is the formula the total aggregates, agREPORTFORMULAE its eval
            ' formula and agREPORTFORMULAE_2 its reset formula; the outer joins keep every total
            ' row even when none of them match. A Tag of "42,abc" gives report ID 42; a
            ' non-numeric first part makes CLng throw, which lands in the Catch.
            mySQLString = _
            "SELECT agREPORTTOTALS.SYSREPORTTOTALS, agREPORTTOTALS.iREPORTID, agREPORTTOTALS.iRESETFORMULA, agREPORTTOTALS.iEVALFORMULA, agREPORTFORMULAE_1.sFORMULANAME, agREPORTFORMULAE_1.sSTATEMENTNAME, agREPORTFORMULAE_1.SYSREPORTFORMULAE, agREPORTFIELDS.SYSREPORTFIELDS, agREPORTFIELDS.sFRFIELD, agREPORTFIELDS.sTABLE, agREPORTFIELDS.sACTFIELD, agREPORTTOTALS.sTYPE, agREPORTTOTALS.sRESETTYPE, " & _
            "agREPORTTOTALS.sRESETFIELDNAME, agREPORTTOTALS.sRESETFIELDFRNAME, agREPORTTOTALS.sRESETFIELDTABLE, agREPORTTOTALS.sRESETGROUP, agREPORTTOTALS.sEVALTYPE, agREPORTTOTALS.sEVALFIELDNAME, agREPORTTOTALS.sEVALFIELDFRNAME, agREPORTTOTALS.sEVALFIELDTABLE, agREPORTTOTALS.sEVALGROUP, agREPORTFORMULAE.sFORMULANAME AS EVALFORMULAFORMULANAME, agREPORTFORMULAE.sSTATEMENTNAME AS EVALFORMULASTATEMENTNAME, agREPORTFORMULAE_2.sFORMULANAME AS RESETFORMULAFORMULANAME, " & _
            "agREPORTFORMULAE_2.sSTATEMENTNAME AS RESETFORMULASTATEMENTNAME " & _
            "FROM agREPORTFORMULAE AS agREPORTFORMULAE_1 RIGHT OUTER JOIN " & _
            "agREPORTFORMULAE RIGHT OUTER JOIN " & _
            "agREPORTTOTALS ON agREPORTFORMULAE.SYSREPORTFORMULAE = agREPORTTOTALS.iEVALFORMULA LEFT OUTER " & _
            "JOIN agREPORTFORMULAE AS agREPORTFORMULAE_2 ON agREPORTTOTALS.iRESETFORMULA = agREPORTFORMULAE_2.SYSREPORTFORMULAE LEFT OUTER JOIN " & _
            "agREPORTFIELDS ON agREPORTTOTALS.SYSREPORTFIELDS = agREPORTFIELDS.SYSREPORTFIELDS ON agREPORTFORMULAE_1.SYSREPORTFORMULAE = agREPORTTOTALS.SYSREPORTFORMULAE " & _
            "WHERE agREPORTTOTALS.iREPORTID = " & _
            CLng(Split(CType(myReport.Tag, String), ",")(0)).ToString

            rsTotals = New ADODB.Recordset

            ' A keyset cursor reports a real RecordCount, which the check below relies on.
            rsTotals.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rsTotals.RecordCount > 0 Then
                rsTotals.MoveFirst()
                Do While Not rsTotals.EOF


                    Dim aggRunningTotal As RunningTotal
                    ' Setting the structure to Nothing zeroes every member, so iFormulaID or
                    ' iFieldID stays 0 for whichever kind the total is not, and later steps use
                    ' that 0 to tell the two apart.
                    aggRunningTotal = Nothing

                    aggRunningTotal.Type = rsTotals.Fields("sTYPE").Value

                    ' A null formula key means the total aggregates a report field; otherwise it
                    ' aggregates a formula, named by sFORMULANAME when that is set and by
                    ' sSTATEMENTNAME otherwise.
                    If rsTotals.Fields("SYSREPORTFORMULAE").Value Is DBNull.Value Then


                        aggRunningTotal.Field = rsTotals.Fields("sACTFIELD").Value
                        aggRunningTotal.FrField = rsTotals.Fields("sFRFIELD").Value
                        aggRunningTotal.Table = rsTotals.Fields("sTABLE").Value
                        aggRunningTotal.iFieldID = rsTotals.Fields("SYSREPORTFIELDS").Value
                    Else
                        aggRunningTotal.iFormulaID = rsTotals.Fields("SYSREPORTFORMULAE").Value
                        If Not rsTotals.Fields("sFORMULANAME").Value Is DBNull.Value Then
                            aggRunningTotal.FormulaName = rsTotals.Fields("sFORMULANAME").Value
                        Else
                            aggRunningTotal.FormulaName = rsTotals.Fields("sSTATEMENTNAME").Value
                        End If
                    End If

                    ' ToString turns a null reset type into an empty string, which matches no
                    ' case, so no reset target is filled.
                    aggRunningTotal.ResetType = rsTotals.Fields("sRESETTYPE").Value.ToString
                    Select Case aggRunningTotal.ResetType
                        Case "Change Of Field"
                            aggRunningTotal.ResetField = New Field With {.ActName = rsTotals.Fields("sRESETFIELDNAME").Value, .Name = rsTotals.Fields("sRESETFIELDFRNAME").Value, .Table = rsTotals.Fields("sRESETFIELDTABLE").Value}
                        Case "Change Of Group"
                            aggRunningTotal.ResetGroup = rsTotals.Fields("sRESETGROUP").Value
                        Case "Formula"
                            aggRunningTotal.ResetFormula = rsTotals.Fields("iRESETFORMULA").Value

                    End Select
                    aggRunningTotal.EvalType = rsTotals.Fields("sEVALTYPE").Value


                    ' Only one of EvalField, EvalGroup or EvalFormula is filled, picked by the
                    ' eval type text; the others keep their defaults.
                    Select Case aggRunningTotal.EvalType
                        Case "Change Of Field"
                            aggRunningTotal.EvalField = New Field With {.ActName = rsTotals.Fields("sEVALFIELDNAME").Value, .Name = rsTotals.Fields("sEVALFIELDFRNAME").Value, .Table = rsTotals.Fields("sEVALFIELDTABLE").Value}
                        Case "Change Of Group"
                            aggRunningTotal.EvalGroup = rsTotals.Fields("sEVALGROUP").Value
                        Case "Formula"
                            aggRunningTotal.EvalFormula = rsTotals.Fields("iEVALFORMULA").Value

                    End Select

                    ' Each total gets fresh accumulators: empty group-value lists, an empty value
                    ' list and a Value of 0.
                    Dim aggReportTotal As ReportTotal
                    aggReportTotal = Nothing
                    aggReportTotal.rTotal = aggRunningTotal
                    aggReportTotal.arrEvalGroupVals = New ArrayList
                    aggReportTotal.arrResetGroupVals = New ArrayList
                    aggReportTotal.List = New ArrayList
                    aggReportTotal.Value = 0

                    arrReportTotals.Add(aggReportTotal)
                    Dim OtherNewRow As DataRow
                    OtherNewRow = myTotalTable.NewRow
                    ' A formula total with ID 7 named Margin gives the row Formula, 7, Margin; a
                    ' field total uses its field ID and display name instead.
                    If aggRunningTotal.iFormulaID <> 0 Then
                        OtherNewRow("Value Type") = "Formula"
                        OtherNewRow("Value ID") = aggRunningTotal.iFormulaID
                        OtherNewRow("Value Name") = aggRunningTotal.FormulaName
                    Else
                        OtherNewRow("Value Type") = "Field"
                        OtherNewRow("Value ID") = aggRunningTotal.iFieldID

                        OtherNewRow("Value Name") = aggRunningTotal.FrField
                    End If
                    OtherNewRow("Type") = aggRunningTotal.Type
                    OtherNewRow("Total ID") = rsTotals.Fields("SYSREPORTTOTALS").Value

                    myTotalTable.Rows.Add(OtherNewRow)
                    ' A total of type T over display name F is listed as T(F) in comboCalcTotal.
                    If aggRunningTotal.iFieldID <> 0 Then
                        comboCalcTotal.Properties.Items.Add(aggRunningTotal.Type & "(" & aggRunningTotal.FrField & ")")
                    Else
                        comboCalcTotal.Properties.Items.Add(aggRunningTotal.Type & "(" & aggRunningTotal.FormulaName & ")")
                    End If

                    rsTotals.MoveNext()

                Loop
            End If
            ' Closed so the same recordset object can be reopened for the formulae query.
            rsTotals.Close()

            Dim strAddF As String
            strAddF = ""

            rsFormulas = New Recordset
            ' The WHERE on agREPORTS keeps only formulae belonging to this report.
            mySQLString = "SELECT * FROM agREPORTFORMULAE LEFT OUTER JOIN agREPORTS ON agREPORTFORMULAE.iREPORTID = agREPORTS.SYSREPORTS " & _
             "WHERE agREPORTS.SYSREPORTS=" & _
             CLng(Split(CType(myReport.Tag, String), ",")(0)).ToString
            rsTotals.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rsTotals.RecordCount > 0 Then
                rsTotals.MoveFirst()
                Do While Not rsTotals.EOF
                    ' Rows with neither a formula name nor a statement name are skipped entirely.
                    If s3GBCode.FixNull(rsTotals.Fields("sFORMULANAME").Value) <> "" Or s3GBCode.FixNull(rsTotals.Fields("sSTATEMENTNAME").Value) <> "" Then
                        ' Reset per row so values from the previous formula do not carry over.
                        newFormula = Nothing
                        If s3GBCode.FixNull(rsTotals.Fields("sSTATEMENTNAME").Value) = "VAT Furn Rate" Then
                            Beep()
                        End If

                        newFormula.Visible = s3GBCode.FixNullBool(rsTotals.Fields("bVIEW").Value)
                        newFormulaRow = myFormulaTable.NewRow
                        newColumn = New DataColumn
                        newColumn.DataType = GetType(System.Object)
                        If s3GBCode.FixNullDbl(rsTotals.Fields("iTOPFORMULA").Value) <> 0 Then
                            newFormula.topFormula = rsTotals.Fields("iTOPFORMULA").Value
                        End If

                        newFormulaRow("ID") = rsTotals.Fields("SYSREPORTFORMULAE").Value
                        ' Assigned after iTOPFORMULA, so a parent other than -1 takes precedence
                        ' as topFormula.
                        If Not rsTotals.Fields("iPARENT").Value Is DBNull.Value Then
                            If rsTotals.Fields("iPARENT").Value <> -1 Then
                                newFormula.topFormula = rsTotals.Fields("iPARENT").Value
                            End If
                        End If
                        ' If a row has both names, the statement branch runs second, so the table
                        ' row, type and column name end up as the statement's, while both Formula
                        ' and Statement stay loaded.
                        If Not rsTotals.Fields("sFORMULANAME").Value Is DBNull.Value Then
                            newFormula.Formula = GetFormula(rsTotals.Fields("SYSREPORTFORMULAE").Value)
                            newFormulaRow("Formula") = newFormula.Formula.FormulaName
                            newFormulaRow("Type") = "Calculated"
                            If s3GBCode.FixNullBool(rsTotals.Fields("bVIEW").Value) = True Then
                                comboCalcFormulae.Properties.Items.Add(newFormula.Formula.FormulaName)

                            End If
                            ' The "*" prefix marks formula columns in myReportFormulas.
                            newColumn.ColumnName = "*" & newFormula.Formula.FormulaName
                        End If
                        If Not rsTotals.Fields("sSTATEMENTNAME").Value Is DBNull.Value Then
                            newFormula.Statement = GetStatement(rsTotals.Fields("SYSREPORTFORMULAE").Value)
                            newFormula.Statement.StatementName = rsTotals.Fields("sSTATEMENTNAME").Value
                            newFormulaRow("Formula") = newFormula.Statement.StatementName
                            newFormulaRow("Type") = "Conditional"
                            If s3GBCode.FixNullBool(rsTotals.Fields("bVIEW").Value) = True Then
                                comboCalcFormulae.Properties.Items.Add(newFormula.Statement.StatementName)
                            End If
                            newColumn.ColumnName = "*" & newFormula.Statement.StatementName
                        End If
                        newFormula.ID = rsTotals.Fields("SYSREPORTFORMULAE").Value

                        ' Only formulae flagged for viewing reach arrFormulaeView and
                        ' myFormulaViewTable, copying ID, name and type from the full table row.
                        If s3GBCode.FixNullBool(rsTotals.Fields("bVIEW").Value) = True Then
                            arrFormulaeView.Add(newFormula)
                            Dim newViewRow As DataRow
                            newViewRow = myFormulaViewTable.NewRow()
                            newViewRow("ID") = newFormulaRow("ID")
                            newViewRow("Formula") = newFormulaRow("Formula")
                            newViewRow("Type") = newFormulaRow("Type")
                            myFormulaViewTable.Rows.Add(newViewRow)
                        End If

                        ' A viewable formula Margin gets column "*Margin" and caption
                        ' "*Margin*True"; a hidden one gets column "*Margin*False", so the two do
                        ' not share a column.
                        newColumn.Caption = newColumn.ColumnName & "*" & s3GBCode.FixNullBool(rsTotals.Fields("bVIEW").Value).ToString
                        If s3GBCode.FixNullBool(rsTotals.Fields("bVIEW").Value).ToString = False Then
                            newColumn.ColumnName = newColumn.ColumnName & "*False"
                        End If
                        arrFormulae.Add(newFormula)
                        myFormulaTable.Rows.Add(newFormulaRow)
                        ' A column is added only when its name is new, but the formula and its
                        ' table row are added regardless.
                        If myReportFormulas.Columns.Contains(newColumn.ColumnName) = False Then
                            myReportFormulas.Columns.Add(newColumn)
                        End If
                    End If
                    rsTotals.MoveNext()
                Loop

            End If

            rsTotals.Close()


            ' Runs after both reads, adding one column per total named "#" plus
            ' GetTotalColumnName; the caption prefixes another "#", so column "#X" gets caption
            ' "##X".
            For iLoop = 0 To arrReportTotals.Count - 1


                Dim aggTotal As ReportTotal
                aggTotal = CType(arrReportTotals(iLoop), ReportTotal)

                Dim aggRunningTotal As RunningTotal
                aggRunningTotal = aggTotal.rTotal

                newColumn = New DataColumn
                newColumn.ColumnName = "#" & GetTotalColumnName(aggRunningTotal)
                newColumn.Caption = "#" & newColumn.ColumnName
                myReportTotals.Columns.Add(newColumn)

            Next

            ' Called only once every total column exists.
            DisplayRunningTotal()
            UpdateTotals()


        Catch ex As Exception
            ' Any failure, including a bad report ID in Tag, shows this one message; rows and
            ' columns already added are kept.
            cMsgBoxOK("OK", "There was an error opening the report's running totals and formulae", "Error", False, False)
        Finally
            blnOpenTotalsAndFormulae = False
            ' Closes the recordset if an exception left it open; State is bit-tested because it
            ' can hold combined flags.
            If Not rsTotals Is Nothing Then
                If (rsTotals.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then
                    rsTotals.Close()
                End If
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Linear search matching ActName, Table and Name together; FormulaID is not compared, so the
    ''' first formula to register a field keeps that entry. Any error ends the method silently.
    ''' </summary>
    Private Sub AddFieldToFormulaArray(ByVal sActName As String, ByVal sTable As String, ByVal sName As String, ByVal iID As Long)
        Dim aggFFld As FormulaField
        Dim blnFound As Boolean
        Dim iLoop As Integer
        Try

            iLoop = 0
            blnFound = False
            Do While iLoop < arrFormulaFields.Count And blnFound = False
                aggFFld = CType(arrFormulaFields.Item(iLoop), FormulaField)
                If aggFFld.fField.ActName = sActName And aggFFld.fField.Table = sTable And aggFFld.fField.Name = sName Then
                    blnFound = True
                End If
                iLoop = iLoop + 1
            Loop
            If Not blnFound Then
                Dim aggNewFFld As FormulaField
                aggNewFFld = Nothing
                aggNewFFld.fField = New Field With {.ActName = sActName, .Table = sTable, .Name = sName}
                aggNewFFld.FormulaID = iID
                arrFormulaFields.Add(aggNewFFld)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears arrSubReports and rebuilds it in GetSortedBands order; with no report loaded, only
    ''' the clearing happens.
    ''' </summary>
    Public Sub RefreshReport()
        Dim iLoop As Integer
        Dim iAnotherLoop As Integer
        Dim iReportLoop As Integer
        Dim iAnotherReportLoop As Integer
        Dim arrBands As System.Collections.IList

        Try
            arrSubReports.Clear()
            iLoop = 0
            iAnotherLoop = 0
            iReportLoop = 0
            iAnotherReportLoop = 0

            If Not myReport Is Nothing Then
                arrBands = myReport.Bands.GetSortedBands
                For iLoop = 0 To arrBands.Count - 1

                    For iAnotherLoop = 0 To CType(arrBands.Item(iLoop), Band).Controls.Count - 1

                        ' Each subreport is refreshed before it is added, so if RefreshSubReport
                        ' throws, that subreport is not added and the scan of later bands stops at
                        ' the Catch.
                        If TypeOf CType(arrBands.Item(iLoop), Band).Controls.Item(iAnotherLoop) Is mySubreport Then
                            RefreshSubReport(CType(CType(arrBands.Item(iLoop), Band).Controls.Item(iAnotherLoop), mySubreport))
                            arrSubReports.Add(CType(arrBands.Item(iLoop), Band).Controls.Item(iAnotherLoop))
                        End If

                    Next


                Next


            End If

        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error refreshing the report.", "Error", False, False)
        End Try
    End Sub


End Class
