' Keeps the running totals of a report designer form in step with its data. It looks up formula
' display names, creates or edits a running total from the Totals editor controls, and then pushes
' the report data set back into the designer so the field list shows the result. Each total is
' held in four places. A row in myTotalTable, a ReportTotal in arrReportTotals and a caption in
' comboCalcTotal share one position. A Double column in myReportTotals is named "#" plus
' GetTotalColumnName. The pending myTempEvalFormula and myTempResetFormula are used by one click
' of the Add/Edit button and are cleared after it, whether the click succeeds or fails.
Imports System.Data.OleDb
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports System.ComponentModel.Design
Imports DevExpress.XtraReports.Design
Imports DevExpress.XtraTreeList
Imports System.Runtime.Serialization
Imports DevExpress.XtraReports.UserDesigner
Imports DevExpress.XtraBars

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns the display name of the formula with the given ID. That is Formula.FormulaName when
    ''' it is set, otherwise Statement.StatementName. If no entry in arrFormulae matches, it returns
    ''' an empty string.
    ''' </summary>
    Function GetFormulaName(ByVal iFormulaID As Long) As String
        Dim myFormula, myStatement As DocFormula
        Dim sRtn As String = ""
        Dim iLoop As Integer = 0
        Dim Search As Boolean = False
        ' Search is never set to True, so this walks every entry in arrFormulae. If several
        ' entries share an ID, the name of the last one wins.
        Do Until iLoop = arrFormulae.Count Or Search
            myFormula = CType(arrFormulae(iLoop), DocFormula)
            If myFormula.ID = iFormulaID Then
                myStatement = CType(arrFormulae(iLoop), DocFormula)
                If myStatement.Formula.FormulaName IsNot Nothing Then
                    myStatement = CType(arrFormulae(iLoop), DocFormula)
                    sRtn = myStatement.Formula.FormulaName
                Else
                    myStatement = CType(arrFormulae(iLoop), DocFormula)
                    sRtn = myStatement.Statement.StatementName
                End If
            End If

            iLoop += 1
        Loop

        Return sRtn

    End Function
#Region "Totals"
#Region "Add Totals"

    ''' <summary>
    ''' Adds a new running total when the button reads "Add", and otherwise rewrites the total at
    ''' the focused grid row. It updates the totals table, arrReportTotals, the caption combo and
    ''' the totals column, then refreshes the designer field list.
    ''' </summary>
    Private Sub bttnAddTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAddTotal.Click
        Try
            Dim nColumn As DataColumn
            Dim nTotalReport As ReportTotal
            Dim strTotal As String
            Dim nTotal As frmReports2.RunningTotal
            Dim nRow As DataRow
            Dim answers As Object
            Dim bLetsGo As Boolean = False

            ' The numeric type check applies only to the five value aggregates, and only when the
            ' total is built on a database field (radio index 0). Other total types and formula
            ' sources skip straight to building the total.
            If (comboboxTotalType.Text = "Sum" Or comboboxTotalType.Text = "Average" Or comboboxTotalType.Text = "Minimum" Or comboboxTotalType.Text = "Maximum" Or comboboxTotalType.Text = "Median") And radiogroupTotal.SelectedIndex = 0 Then
                ' Asks the SQL Server catalog for the type name of the chosen column in the user
                ' table (xtype 'U') that backs the selected report field. It uses the sACTFIELD
                ' and sTABLE values of the lookup's current row.
                myExecString = "select sys.types.name from sys.types" & " " & " right outer join syscolumns on sys.types.system_type_id=syscolumns.xtype" & " " & "left outer join sysobjects on sysobjects.id = syscolumns.id where sysobjects.xtype='U' and syscolumns.name='" & CheckString(myFieldTable.Rows(lookupTotal.ItemIndex).Item("sACTFIELD")) & "' and sysobjects.name='" & CheckString(myFieldTable.Rows(lookupTotal.ItemIndex).Item("sTABLE")) & "'"

                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                answers = myExec.ExecuteScalar
                ' When the query finds no column, answers is Nothing and bLetsGo stays False. The
                ' click then does nothing except the cleanup in Finally, and no message is shown.
                If Not answers Is Nothing Then
                    ' Integer, decimal, money and bit types count as numeric and are accepted
                    ' silently. Any other type name, such as varchar or datetime, asks the user
                    ' first.
                    If answers = "tinyint" Or answers = "bigint" Or answers = "decimal" Or answers = "int" Or answers = "numeric" Or answers = "smallint" Or answers = "money" Or answers = "smallmoney" Or answers = "bit" Then
                        bLetsGo = True
                    Else
                        ' A return of 1 (the "Yes" button) lets a non-numeric field be added
                        ' anyway.
                        If cMsgBox("Yes", "No", "This field is not a numeric value. Continue to add as a running total?", "Field Is Not Numeric") = 1 Then
                            bLetsGo = True
                        End If
                    End If
                End If
            Else
                bLetsGo = True
            End If


            If bLetsGo Then
                ' The button caption chooses the mode. "Add" appends a new total; any other
                ' caption edits the total at gridviewTotals.FocusedRowHandle.
                If bttnAddTotal.Text = "Add" Then
                    Dim myTempRow = myTotalTable.NewRow
                    ' Each total row gets a fresh ID from GetNewSeed, using the myDad connection
                    ' owner.
                    myTempRow.Item("Total ID") = GetNewSeed(myDad)
                    nColumn = New DataColumn
                    ' Every totals column holds Double values, whatever the type of the source
                    ' field.
                    nColumn.DataType = GetType(Double)
                    nTotal = New RunningTotal
                    myTempRow.Item("Type") = comboboxTotalType.Text
                    nTotal.Type = comboboxTotalType.Text
                    ' Index 0 builds the total on the field chosen in lookupTotal. Otherwise it
                    ' uses the formula at comboTotal's index in arrFormulaeView, so that list and
                    ' the combo items must share their order.
                    If radiogroupTotal.SelectedIndex = 0 Then
                        'field
                        myTempRow.Item("Value Type") = "Field"
                        myTempRow.Item("Value ID") = myFieldTable.Rows(lookupTotal.ItemIndex).Item("SYSREPORTFIELDS")
                        myTempRow.Item("Value Name") = myFieldTable.Rows(lookupTotal.ItemIndex).Item("sFRFIELD")
                        nTotal.Field = CStr(myFieldTable.Rows(lookupTotal.ItemIndex).Item("sACTFIELD"))
                        nTotal.Table = CStr(myFieldTable.Rows(lookupTotal.ItemIndex).Item("sTABLE"))
                        nTotal.FrField = CStr(myFieldTable.Rows(lookupTotal.ItemIndex).Item("sFRFIELD"))
                        nTotal.iFieldID = CLng(myFieldTable.Rows(lookupTotal.ItemIndex).Item("SYSREPORTFIELDS"))
                        nColumn.ColumnName = "#" & nTotal.FrField & " " & nTotal.Type
                        nColumn.Caption = "#" & nTotal.FrField & " " & nTotal.Type
                        ' strTotal is the caption for comboCalcTotal. For example, a Sum over
                        ' report field "Amount" gives "Sum(Amount)".
                        strTotal = nTotal.Type & "(" & nTotal.FrField & ")"
                    Else
                        myTempRow.Item("Value Type") = "Formula"
                        myTempRow.Item("Value ID") = CType(arrFormulaeView(comboTotal.SelectedIndex), DocFormula).ID
                        ' As in GetFormulaName, a formula with no FormulaName is named after its
                        ' Statement.
                        If CType(arrFormulaeView(comboTotal.SelectedIndex), DocFormula).Formula.FormulaName IsNot Nothing Then
                            myTempRow.Item("Value Name") = CType(arrFormulaeView(comboTotal.SelectedIndex), DocFormula).Formula.FormulaName
                            nTotal.FormulaName = CType(arrFormulaeView(comboTotal.SelectedIndex), DocFormula).Formula.FormulaName
                        Else
                            myTempRow.Item("Value Name") = CType(arrFormulaeView(comboTotal.SelectedIndex), DocFormula).Statement.StatementName
                            nTotal.FormulaName = CType(arrFormulaeView(comboTotal.SelectedIndex), DocFormula).Statement.StatementName
                        End If
                        nTotal.iFormulaID = CType(arrFormulaeView(comboTotal.SelectedIndex), DocFormula).ID
                        strTotal = nTotal.Type & "(" & nTotal.FormulaName & ")"
                    End If

                    nTotal.EvalType = comboTotEvalType.Text
                    ' Only these four evaluate types set the evaluate details. Any other text
                    ' leaves EvalField, EvalGroup and EvalFormula as the new RunningTotal has
                    ' them.
                    Select Case nTotal.EvalType
                        Case "Change Of Field"
                            nTotal.EvalField = New Field With { _
                                .ActName = CStr(myFieldTable.Rows(lookupFieldTotEval.ItemIndex).Item("sACTFIELD")), _
                                .Name = CStr(myFieldTable.Rows(lookupFieldTotEval.ItemIndex).Item("sFRFIELD")), _
                                .Table = CStr(myFieldTable.Rows(lookupFieldTotEval.ItemIndex).Item("sTABLE"))}
                            nTotal.EvalFormula = 0
                        Case "Change Of Group"
                            nTotal.EvalGroup = comboGroupTotEval.Text
                            nTotal.EvalFormula = 0
                        Case "Formula"
                            ' The pending evaluate formula is registered through AddFormula before
                            ' its ID is read. The total therefore refers to a formula that is
                            ' already in the form's formula set.
                            AddFormula(myTempEvalFormula)
                            nTotal.EvalFormula = myTempEvalFormula.ID
                        Case "For Each Record"
                            nTotal.EvalFormula = 0
                    End Select

                    nTotal.ResetType = comboTotResetType.Text
                    Select Case nTotal.ResetType
                        Case "Change Of Field"
                            ' The reset field is filled into the form-level myField and assigned
                            ' to the total. The evaluate field, by contrast, is built as a new
                            ' Field.
                            myField.ActName = myFieldTable.Rows(lookupFieldTotReset.ItemIndex).Item("sACTFIELD")
                            myField.Name = myFieldTable.Rows(lookupFieldTotReset.ItemIndex).Item("sFRFIELD")
                            myField.Table = myFieldTable.Rows(lookupFieldTotReset.ItemIndex).Item("sTABLE")
                            nTotal.ResetField = myField
                            nTotal.ResetFormula = 0
                        Case "Change Of Group"
                            nTotal.ResetGroup = comboGroupTotReset.Text
                            nTotal.ResetFormula = 0
                        Case "Formula"
                            ' The reset formula is registered the same way as the eval formula.
                            AddFormula(myTempResetFormula)
                            nTotal.ResetFormula = myTempResetFormula.ID
                        Case "Never"
                            nTotal.ResetFormula = 0
                    End Select

                    'Set the column name...
                    nColumn.ColumnName = "#" & GetTotalColumnName(nTotal)
                    nColumn.Caption = "#" & GetTotalColumnName(nTotal)
                    ' The column, combo caption, ReportTotal and table row are appended together.
                    ' This keeps their positions aligned, and the edit branch depends on that
                    ' alignment.
                    myReportTotals.Columns.Add(nColumn)
                    comboCalcTotal.Properties.Items.Add(strTotal)
                    ' The ReportTotal starts at zero with empty lists, ready to accumulate values
                    ' and the group values seen for evaluate and reset.
                    nTotalReport = New ReportTotal
                    nTotalReport.Value = 0
                    nTotalReport.List = New ArrayList
                    nTotalReport.arrEvalGroupVals = New ArrayList
                    nTotalReport.arrResetGroupVals = New ArrayList
                    nTotalReport.rTotal = nTotal
                    arrReportTotals.Add(nTotalReport)
                    myTotalTable.Rows.Add(myTempRow)

                    ' Rebinds the designer so the field list picks up the new totals column.
                    RefreshFieldList()

                Else
                    'edit!
                    nRow = myTotalTable.Rows(gridviewTotals.FocusedRowHandle)
                    nTotalReport = CType(arrReportTotals(gridviewTotals.FocusedRowHandle), ReportTotal)
                    nTotal = CType(nTotalReport.rTotal, RunningTotal)
                    ' The old column key is built before any setting of the total changes. After
                    ' the changes, GetTotalColumnName could give a name that no longer matches the
                    ' existing column.
                    strTotal = "#" & GetTotalColumnName(nTotal)
                    nColumn = CType(myReportTotals.Columns.Item(strTotal), DataColumn)
                    nTotal.Type = comboboxTotalType.Text
                    If radiogroupTotal.SelectedIndex = 0 Then
                        'field
                        nRow.Item("Value Type") = "Field"
                        nRow.Item("Value ID") = myFieldTable.Rows(lookupTotal.ItemIndex).Item("SYSREPORTFIELDS")
                        nRow.Item("Value Name") = myFieldTable.Rows(lookupTotal.ItemIndex).Item("sFRFIELD")
                        nTotal.Field = CStr(myFieldTable.Rows(lookupTotal.ItemIndex).Item("sACTFIELD"))
                        nTotal.Table = CStr(myFieldTable.Rows(lookupTotal.ItemIndex).Item("sTABLE"))
                        nTotal.FrField = CStr(myFieldTable.Rows(lookupTotal.ItemIndex).Item("sFRFIELD"))
                        nTotal.iFieldID = CLng(myFieldTable.Rows(lookupTotal.ItemIndex).Item("SYSREPORTFIELDS"))
                        ' Clearing the formula ID keeps a field-based total from still pointing at
                        ' a formula. The formula branch clears iFieldID in the same way.
                        nTotal.iFormulaID = 0
                        ' The caption at the same position is overwritten in place, so the combo
                        ' keeps one entry per total.
                        comboCalcTotal.Properties.Items(gridviewTotals.FocusedRowHandle) = nTotal.Type & "(" & nTotal.FrField & ")"
                    Else
                        nRow.Item("Value Type") = "Formula"
                        nRow.Item("Value ID") = CType(arrFormulaeView(comboTotal.SelectedIndex), DocFormula).ID
                        If CType(arrFormulaeView(comboTotal.SelectedIndex), DocFormula).Formula.FormulaName IsNot Nothing Then
                            nRow.Item("Value Name") = CType(arrFormulaeView(comboTotal.SelectedIndex), DocFormula).Formula.FormulaName
                            nTotal.FormulaName = CType(arrFormulaeView(comboTotal.SelectedIndex), DocFormula).Formula.FormulaName
                        Else
                            nRow.Item("Value Name") = CType(arrFormulaeView(comboTotal.SelectedIndex), DocFormula).Statement.StatementName
                            nTotal.FormulaName = CType(arrFormulaeView(comboTotal.SelectedIndex), DocFormula).Statement.StatementName
                        End If
                        nTotal.iFormulaID = CType(arrFormulaeView(comboTotal.SelectedIndex), DocFormula).ID
                        nTotal.iFieldID = 0
                        comboCalcTotal.Properties.Items(gridviewTotals.FocusedRowHandle) = nTotal.Type & "(" & nTotal.FormulaName & ")"
                    End If
                    nRow.Item("Type") = comboboxTotalType.Text
                    nTotal.EvalType = comboTotEvalType.Text
                    Select Case nTotal.EvalType
                        Case "Change Of Field"
                            nTotal.EvalField = New Field With { _
                                .ActName = CStr(myFieldTable.Rows(lookupFieldTotEval.ItemIndex).Item("sACTFIELD")), _
                                .Name = CStr(myFieldTable.Rows(lookupFieldTotEval.ItemIndex).Item("sFRFIELD")), _
                                .Table = CStr(myFieldTable.Rows(lookupFieldTotEval.ItemIndex).Item("sTABLE"))}
                            nTotal.EvalFormula = 0
                        Case "Change Of Group"
                            nTotal.EvalGroup = comboGroupTotEval.Text
                            nTotal.EvalFormula = 0
                        Case "For Each Record"
                            nTotal.EvalFormula = 0
                        Case "Formula"
                            ' An ID of 0 means no new evaluate formula was built in this edit, so
                            ' the total keeps its current EvalFormula.
                            If myTempEvalFormula.ID <> 0 Then

                                iAloop = 0
                                ' Hidden formulas that belong to this total are removed together
                                ' with their columns. The index advances only when nothing is
                                ' removed, because RemoveAt shifts the next entry into the current
                                ' slot. For example, with [visible A, hidden B with ID 7, hidden C
                                ' with ID 7], index 1 removes B, then C moves to index 1 and is
                                ' removed too.
                                Do While iAloop < arrFormulae.Count
                                    If Not CType(arrFormulae(iAloop), DocFormula).Visible Then
                                        ' The match covers the old reset formula as well as the
                                        ' old evaluate formula. Both hidden formulas of the total
                                        ' are dropped before the new evaluate formula is added.
                                        If CType(arrFormulae(iAloop), DocFormula).ID = nTotal.ResetFormula Or CType(arrFormulae(iAloop), DocFormula).ID = nTotal.EvalFormula Then
                                            If CType(arrFormulae(iAloop), DocFormula).Formula.FormulaName IsNot Nothing Then
                                                RemoveFormulaColumn(CType(arrFormulae(iAloop), DocFormula).Formula.FormulaName)
                                            Else
                                                RemoveFormulaColumn(CType(arrFormulae(iAloop), DocFormula).Statement.StatementName)
                                            End If
                                            arrFormulae.RemoveAt(iAloop)
                                        Else
                                            iAloop += 1
                                        End If
                                    Else
                                        iAloop += 1
                                    End If
                                Loop
                                ' The new formula is registered only after the old ones are gone,
                                ' and the total then takes its ID.
                                AddFormula(myTempEvalFormula)
                                nTotal.EvalFormula = myTempEvalFormula.ID
                            End If

                    End Select

                    nTotal.ResetType = comboTotResetType.Text
                    Select Case nTotal.ResetType
                        Case "Change Of Field"
                            myField.ActName = myFieldTable.Rows(lookupFieldTotReset.ItemIndex).Item("sACTFIELD")
                            myField.Name = myFieldTable.Rows(lookupFieldTotReset.ItemIndex).Item("sFRFIELD")
                            myField.Table = myFieldTable.Rows(lookupFieldTotReset.ItemIndex).Item("sTABLE")
                            nTotal.ResetField = myField
                            nTotal.ResetFormula = 0
                        Case "Change Of Group"
                            nTotal.ResetGroup = comboGroupTotReset.Text
                            nTotal.ResetFormula = 0
                        Case "Never"
                            nTotal.ResetFormula = 0
                        Case "Formula"
                            ' As with the evaluate formula, a pending reset formula with ID 0
                            ' leaves the existing ResetFormula in place.
                            If myTempResetFormula.ID <> 0 Then
                                iAloop = 0
                                ' This is the same removal pass as the eval branch, but it matches
                                ' only the reset formula ID of the total.
                                Do While iAloop < arrFormulae.Count
                                    If Not CType(arrFormulae(iAloop), DocFormula).Visible Then
                                        If CType(arrFormulae(iAloop), DocFormula).ID = nTotal.ResetFormula Then
                                            If CType(arrFormulae(iAloop), DocFormula).Formula.FormulaName IsNot Nothing Then
                                                RemoveFormulaColumn(CType(arrFormulae(iAloop), DocFormula).Formula.FormulaName)
                                            Else
                                                RemoveFormulaColumn(CType(arrFormulae(iAloop), DocFormula).Statement.StatementName)
                                            End If
                                            arrFormulae.RemoveAt(iAloop)
                                        Else
                                            iAloop += 1
                                        End If
                                    Else
                                        iAloop += 1
                                    End If
                                Loop

                                ' Registers the new reset formula after the loop has dropped the
                                ' hidden formula that held the old reset ID.
                                AddFormula(myTempResetFormula)
                                nTotal.ResetFormula = myTempResetFormula.ID
                            End If
                    End Select
                    strTotal = GetTotalColumnName(nTotal)
                    ' Renames the existing column that was found by the old key, so the data it
                    ' holds stays attached while its name follows the new settings.
                    nColumn.ColumnName = "#" & GetTotalColumnName(nTotal)
                    nColumn.Caption = "#" & GetTotalColumnName(nTotal)
                    nTotalReport = CType(arrReportTotals(gridviewTotals.FocusedRowHandle), ReportTotal)
                    nTotalReport.rTotal = nTotal
                    ' Stores the updated total back at its position in arrReportTotals, so later
                    ' runs see the new settings.
                    arrReportTotals(gridviewTotals.FocusedRowHandle) = nTotalReport
                    RefreshFieldList()

                End If
            End If
        Catch ex As Exception
            ' Any failure in either branch ends here with a generic message. Rows, columns or
            ' formulas changed before the failure stay changed.
            cMsgBoxOK("OK", "There was an error adding the running total", "Error")
        Finally
            ' Clearing the pending formulas means a later click cannot register them a second
            ' time. This runs on success, on failure and when the type check stops the add.
            myTempEvalFormula = Nothing
            myTempResetFormula = Nothing
            SetTotalEdit(True)

        End Try
    End Sub
#End Region
#End Region
#Region "Refresh Field List"
    ''' <summary>
    ''' Re-attaches myReportSet as the data source of myReport, under the "Report Data" member,
    ''' through the designer host. It also adjusts the docked field list, so the field list reflects
    ''' the current data set.
    ''' </summary>
    Sub RefreshFieldList()

        Try

            Dim frList As XRDesignFieldList

            ' With no report loaded in the design panel there is no designer to update, so nothing
            ' happens.
            If designPanel.Report Is Nothing Then
            Else
                Dim h As IDesignerHost
                ' The designer host comes from myReport's site, so the report must already be
                ' sited in the designer.
                h = CType(myReport.Site.GetService(GetType(IDesignerHost)), IDesignerHost)

                ' The field list is the first control in the container of the FieldList dock
                ' panel.
                frList = CType(CType(XrDesignDockManager1(DesignDockPanelType.FieldList), DevExpress.XtraBars.Docking.DockPanel).ControlContainer.Controls(0), XRDesignFieldList)
                frList.HorzScrollVisibility = DevExpress.XtraTreeList.ScrollVisibility.Auto
                ' Pinning the minimum width to the current width keeps the list from shrinking
                ' when it is repopulated.
                frList.MinWidth = frList.Width
                ' The current data source is taken out of the designer container before
                ' myReportSet is added and set as DataSource.
                DevExpress.XtraReports.Design.ReportDesigner.RemoveFromContainer(h, CType(myReport.DataSource, System.ComponentModel.IComponent))
                DevExpress.XtraReports.Design.ReportDesigner.AddToContainer(h, myReportSet)
                myReport.DataSource = myReportSet
                ' DataMember is set again after DataSource, because the designer resolves the
                ' member against the newly assigned source.
                myReport.DataMember = "Report Data"
            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error refreshing the field list.", "Error")
        End Try
    End Sub
#End Region
End Class
