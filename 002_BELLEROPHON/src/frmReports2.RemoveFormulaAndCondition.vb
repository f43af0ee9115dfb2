' Removes formulas, running totals and conditions from the report designer's state, and keeps
' several parallel stores in step: arrFormulae holds every formula, while arrFormulaeView,
' myFormulaViewTable and comboCalcFormulae hold the listed ones, and arrReportTotals pairs with
' myTotalTable. When a formula goes, every operation, Then or Else branch in the other formulas
' that pointed at it, or at a running total built on it, is cleared and its value set to "0".
' Formulas whose topFormula is the removed ID are then removed the same way. Report columns ("#"
' for totals, "*" for formulas) are dropped only when nothing else still uses them. Else-value
' editing and subreport registration on the design panel are handled here as well.
Imports System.Data
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in two passes: first it drops running totals built on the removed formula and clears
    ''' references to them, then it drops the formula itself and its dependents and clears
    ''' references to those. Any exception aborts the rest and shows one message box.
    ''' </summary>
    Private Sub RemoveFormula(ByVal docFormulaRemove As DocFormula)
        Try
            Dim iRtotalCount, iFormulaCount, iReportLoopCount, iReportOpCount As Integer
            iRtotalCount = 0 : iFormulaCount = 0
            iReportLoopCount = 0 : iReportOpCount = 0
            Dim sFormulaName As String = ""
            If Not docFormulaRemove.Formula.FormulaName Is Nothing Then
                sFormulaName = docFormulaRemove.Formula.FormulaName
            Else
                sFormulaName = docFormulaRemove.Statement.StatementName
            End If
            Dim strMySQL As String
            Dim rsFormula As New Recordset
            Dim blnRemovedFromArray As Boolean
            blnRemovedFromArray = False
            ' Walks backwards because RemoveAt below shifts later items down; a forward index
            ' would skip the item after each removal.
            For iAloop = arrReportTotals.Count - 1 To 0 Step -1
                Dim mTotal As ReportTotal = arrReportTotals(iAloop)
                With mTotal.rTotal
                    ' A zero iFormulaID marks a total that is not tied to any formula, so it is
                    ' never removed here.
                    If .iFormulaID <> 0 Then
                        If .iFormulaID = docFormulaRemove.ID Then
                            'ITS BEEN REMOVED FROM THE ARRAY LIST
                            'THAT HOLDS ALL FORMULAE
                            'NOW WE MUST REMOVE IT FROM
                            'RUNNING TOTALS CONDITIONS AND OPERATIONS
                            For iFormulaCount = 0 To arrFormulae.Count - 1
                                ' The flag is reset for each formula so that only formulas that
                                ' actually changed are copied into arrFormulaeView.
                                blnRemovedFromArray = False
                                Dim myFormula As DocFormula = arrFormulae(iFormulaCount)
                                ' A DocFormula with a FormulaName is treated as a plain formula
                                ' with an Operations list; otherwise it is an if-statement with
                                ' Conditions and an Else branch.
                                If Not myFormula.Formula.FormulaName Is Nothing Then
                                    For iReportOpCount = 0 To myFormula.Formula.Operations.Count - 1
                                        Dim amOp As Operation = myFormula.Formula.Operations.Item(iReportOpCount)
                                        If Not amOp.Total.FormulaName Is Nothing Then
                                            ' A total is matched by both name and type, so
                                            ' "Sum(Qty)" and "Count(Qty)" are told apart.
                                            If amOp.Total.FormulaName = .FormulaName And amOp.Total.Type = .Type Then
                                                ' The operand becomes the literal "0", so the
                                                ' formula still has a value after losing its total.
                                                amOp.Total = Nothing
                                                amOp.Number = "0"
                                                ' The changed operation is stored back in the list
                                                ' at the same index so the edit is kept.
                                                myFormula.Formula.Operations.Item(iReportOpCount) = amOp
                                                blnRemovedFromArray = True
                                            End If
                                        End If
                                    Next
                                Else
                                    ' The Else branch is checked first, then each condition's Then
                                    ' branch and its operations.
                                    If Not myFormula.Statement.sElse.ifTotal.FormulaName Is Nothing Then
                                        If myFormula.Statement.sElse.ifTotal.FormulaName = .FormulaName And myFormula.Statement.sElse.ifTotal.Type = .Type Then
                                            myFormula.Statement.sElse.ifTotal = Nothing
                                            myFormula.Statement.sElse.ifValue = "0"
                                            blnRemovedFromArray = True
                                        End If
                                    End If
                                    For iReportOpCount = 0 To myFormula.Statement.Conditions.Count - 1
                                        Dim amFormula As Formula = myFormula.Statement.Conditions(iReportOpCount)
                                        If Not amFormula.sThen.ifTotal.FormulaName Is Nothing Then
                                            If amFormula.sThen.ifTotal.FormulaName = .FormulaName And amFormula.sThen.ifTotal.Type = .Type Then
                                                amFormula.sThen.ifTotal = Nothing
                                                amFormula.sThen.ifValue = "0"
                                                blnRemovedFromArray = True
                                            End If
                                        End If
                                        For iReportLoopCount = 0 To amFormula.Operations.Count - 1
                                            Dim amOp As Operation = amFormula.Operations.Item(iReportLoopCount)
                                            If Not amOp.Total.FormulaName Is Nothing Then
                                                If amOp.Total.FormulaName = .FormulaName And amOp.Total.Type = .Type Then
                                                    amOp.Total = Nothing
                                                    amOp.Number = "0"
                                                    amFormula.Operations.Item(iReportLoopCount) = amOp
                                                    blnRemovedFromArray = True
                                                End If
                                            End If
                                        Next
                                        ' The edited condition is written back into the statement
                                        ' at its own index.
                                        myFormula.Statement.Conditions.Item(iReportOpCount) = amFormula
                                    Next
                                End If
                                ' The view list holds its own entries, matched by ID, so it is
                                ' refreshed only for formulas that changed.
                                If blnRemovedFromArray = True Then
                                    For iReportOpCount = 0 To arrFormulaeView.Count - 1
                                        Dim myFormula2 As DocFormula = arrFormulaeView(iReportOpCount)
                                        If myFormula2.ID = myFormula.ID Then
                                            arrFormulaeView(iReportOpCount) = myFormula
                                        End If
                                    Next
                                End If
                                arrFormulae(iFormulaCount) = myFormula
                            Next
                            ' Item text is Type and FormulaName in brackets, e.g. "Qty" and "Sum"
                            ' give "Sum(Qty)". It has to match the text the item was added with.
                            comboCalcTotal.Properties.Items.Remove(.Type + "(" + .FormulaName + ")")
                            ' Drops the total's report column, named "#" followed by the name
                            ' GetTotalColumnName gives.
                            myReportTotals.Columns.Remove("#" + GetTotalColumnName(mTotal.rTotal))
                            ' myTotalTable and arrReportTotals lose the same index, so the two
                            ' must hold the totals in the same order.
                            myTotalTable.Rows.RemoveAt(iAloop)
                            arrReportTotals.RemoveAt(iAloop)
                        End If
                    End If
                End With
            Next
            ' Second pass: removes the formula and any formula whose topFormula is its ID, then
            ' clears references to each removed one.
            Dim blnRemovedFormula As Boolean = False
            iAloop = 0
            ' A While loop is used because the count shrinks as items are removed.
            While iAloop < arrFormulae.Count
                blnRemovedFormula = False
                Dim myFormula As DocFormula = arrFormulae(iAloop)
                ' For example, if the removed ID is 7, the entry with ID 7 and any entry whose
                ' topFormula is 7 are both removed here.
                If myFormula.ID = docFormulaRemove.ID Then
                    blnRemovedFormula = True
                    arrFormulae.RemoveAt(iAloop)
                End If
                If myFormula.topFormula = docFormulaRemove.ID Then
                    blnRemovedFormula = True
                    arrFormulae.RemoveAt(iAloop)
                End If
                ' The index is not advanced after a removal, because the next formula has shifted
                ' into this slot.
                If blnRemovedFormula = True Then
                    ' An ID of 0 is skipped, so no reference, view entry or column is cleared for
                    ' it.
                    If myFormula.ID <> 0 Then
                        For iFormulaCount = 0 To arrFormulae.Count - 1
                            blnRemovedFromArray = False
                            Dim myFormula2 As DocFormula = arrFormulae(iFormulaCount)
                            If Not myFormula2.Formula.FormulaName Is Nothing Then
                                For iReportOpCount = 0 To myFormula2.Formula.Operations.Count - 1
                                    Dim amOp As Operation = myFormula2.Formula.Operations.Item(iReportOpCount)
                                    ' Plain formulas refer to other formulas through each
                                    ' operation's myFormula, matched by ID.
                                    If amOp.myFormula.ID = myFormula.ID Then
                                        amOp.myFormula = Nothing
                                        amOp.Number = "0"
                                        myFormula2.Formula.Operations.Item(iReportOpCount) = amOp
                                        blnRemovedFromArray = True
                                    End If
                                Next
                            Else
                                ' Statements refer to other formulas through the ifFormula IDs of
                                ' the Else and Then branches, and through operations inside
                                ' conditions.
                                If myFormula2.Statement.sElse.ifFormula = myFormula.ID Then
                                    myFormula2.Statement.sElse.ifFormula = Nothing
                                    myFormula2.Statement.sElse.ifValue = "0"
                                    blnRemovedFromArray = True
                                End If
                                For iReportOpCount = 0 To myFormula2.Statement.Conditions.Count - 1
                                    Dim amFormula As Formula = myFormula2.Statement.Conditions(iReportOpCount)
                                    If amFormula.sThen.ifFormula = myFormula.ID Then
                                        amFormula.sThen.ifFormula = Nothing
                                        amFormula.sThen.ifValue = "0"
                                        blnRemovedFromArray = True
                                    End If
                                    For iReportLoopCount = 0 To amFormula.Operations.Count - 1
                                        Dim amOp As Operation = amFormula.Operations.Item(iReportLoopCount)
                                        If amOp.myFormula.ID = myFormula.ID Then
                                            amOp.myFormula = Nothing
                                            amOp.Number = "0"
                                            amFormula.Operations.Item(iReportLoopCount) = amOp
                                            blnRemovedFromArray = True
                                        End If
                                    Next
                                    myFormula2.Statement.Conditions.Item(iReportOpCount) = amFormula
                                Next
                            End If
                            If blnRemovedFromArray = True Then
                                For iReportOpCount = 0 To arrFormulaeView.Count - 1
                                    Dim myFormula3 As DocFormula = arrFormulaeView(iReportOpCount)
                                    If myFormula3.ID = myFormula2.ID Then
                                        arrFormulaeView(iReportOpCount) = myFormula2
                                    End If
                                Next
                            End If
                            arrFormulae(iFormulaCount) = myFormula2
                        Next
                        ' Removes only the first view entry with this ID; the loop stops as soon
                        ' as one is found.
                        blnRemovedFromArray = False
                        iReportOpCount = 0
                        While iReportOpCount < arrFormulaeView.Count And blnRemovedFromArray = False
                            Dim myFormula4 As DocFormula = arrFormulaeView(iReportOpCount)
                            If myFormula4.ID = myFormula.ID Then
                                arrFormulaeView.RemoveAt(iReportOpCount)
                                blnRemovedFromArray = True
                            Else
                                iReportOpCount = iReportOpCount + 1
                            End If
                        End While
                        ' Called after the formula has left arrFormulae, so the column check no
                        ' longer counts it.
                        If Not myFormula.Formula.FormulaName Is Nothing Then
                            RemoveFormulaColumn(myFormula.Formula.FormulaName)
                        Else
                            RemoveFormulaColumn(myFormula.Statement.StatementName)
                        End If
                    End If
                Else
                    ' Only a kept formula advances the index.
                    iAloop = iAloop + 1
                End If
            End While
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error removing the formula.", "Error", False, False)

        End Try
    End Sub

    ''' <summary>
    ''' Drops the "*" column for sName only when no formula or statement still in arrFormulae has
    ''' that name, so a column shared by formulas of the same name stays until the last one goes.
    ''' </summary>
    Private Sub RemoveFormulaColumn(ByVal sName As String)
        Dim blnColremoved As Boolean = False
        Dim myformula As DocFormula
        Dim icounter As Integer = 0
        blnColremoved = False
        ' Stops at the first match; an empty arrFormulae leaves the flag False, so the column is
        ' removed.
        While icounter < arrFormulae.Count And blnColremoved = False
            myformula = arrFormulae(icounter)
            If Not myformula.Formula.FormulaName Is Nothing Then
                If myformula.Formula.FormulaName = sName Then
                    blnColremoved = True
                End If
            End If
            If Not myformula.Statement.StatementName Is Nothing Then
                If myformula.Statement.StatementName = sName Then
                    blnColremoved = True
                End If
            End If
            icounter = icounter + 1
        End While
        If Not blnColremoved = True Then
            myReportFormulas.Columns.Remove("*" & sName)
        End If

    End Sub

    ''' <summary>
    ''' Uses the grid's focused row handle as an index into arrFormulaeView and myFormulaViewTable,
    ''' so the grid rows, the list and the table must be in the same order.
    ''' </summary>
    Private Sub bttnRemoveFormula_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveFormula.Click
        Try
            ' A result of 1 is the first button, "Yes"; any other answer leaves everything
            ' unchanged.
            If cMsgBox("Yes", "No", "Remove Selected Formula Along With Any Related Data?", "Remove Formula", False, False) = 1 Then
                Dim amFormula As DocFormula = arrFormulaeView(gridviewFormulae.FocusedRowHandle)
                ' RemoveFormulaFields runs with the ID before any list or table is changed.
                RemoveFormulaFields(amFormula.ID)
                Dim iFor, iFO, iLO As Integer
                iFor = 0 : iFO = 0 : iLO = 0
                Dim myFormula As DocFormula = arrFormulaeView(gridviewFormulae.FocusedRowHandle)
                ' The entry is taken out of the view list before RemoveFormula runs, so that
                ' method's view search then finds only the dependents.
                arrFormulaeView.RemoveAt(gridviewFormulae.FocusedRowHandle)
                RemoveFormula(myFormula)
                ' Removing the table row at the same handle keeps the view table in step with
                ' arrFormulaeView.
                myFormulaViewTable.Rows.RemoveAt(gridviewFormulae.FocusedRowHandle)
                ' The display, field list and report are refreshed only after all stores have been
                ' updated.
                DisplayConditions()
                RefreshFieldList()
                RefreshReport()
            Else
                Exit Sub
            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error removing the formula.", "Error", False, False)

        End Try
    End Sub

    ''' <summary>
    ''' Adds sValue only if no equal item is already in arrList; the list is scanned in full each
    ''' time, and an empty list always gets the value.
    ''' </summary>
    Private Sub AddDistinctStringToList(ByVal sValue As String, ByVal arrList As ArrayList)
        Dim iCountFor As Integer = 0
        Dim blnFound As Boolean = False
        For iCountFor = 0 To arrList.Count - 1
            ' The item and the string are compared with "=", so the comparison is a text match.
            If arrList(iCountFor) = sValue Then
                blnFound = True
            End If
        Next
        If blnFound = False Then
            arrList.Add(sValue)
        End If

    End Sub
    ''' <summary>
    ''' Removes every conditional formula whose conditions use iFormulaID, either in an operation or
    ''' as a Then formula, and then calls itself with each removed formula's ID, so chains of
    ''' dependents are removed too. Else branches are not checked here.
    ''' </summary>
    Private Sub RemoveChildFormulae(ByVal iFormulaID As Long)
        Dim iFC, iFO, iLO As Integer
        iFC = 0 : iFO = 0 : iLO = 0
        ' Row iFC of myFormulaTable is read together with arrFormulae(iFC), so the table and the
        ' list must be in the same order.
        While iFC < myFormulaTable.Rows.Count
            If myFormulaTable.Rows(iFC).Item("Type") = "Conditional" Then
                Dim blnFormulaFound As Boolean = False
                ' Only rows whose Type is "Conditional" are examined; other rows are passed over.
                Dim myFormula As DocFormula = arrFormulae(iFC)
                If Not myFormula.Statement.StatementName Is Nothing Then
                    Dim myLoopState As IfStatement = myFormula.Statement
                    For iFO = 0 To myLoopState.Conditions.Count - 1
                        Dim myCheck As Formula = myLoopState.Conditions(iFO)
                        For iLO = 0 To myCheck.Operations.Count - 1
                            Dim myLoopOp As Operation = myCheck.Operations(iLO)
                            ' FixNull wraps the stored ID before it is compared with iFormulaID.
                            If FixNull(myLoopOp.myFormula.ID) = iFormulaID Then
                                blnFormulaFound = True
                            End If
                        Next
                        ' The Then formula is checked only if no operation in the conditions so
                        ' far has matched.
                        If blnFormulaFound = False Then
                            If FixNull(myCheck.sThen.ifFormula) = iFormulaID Then
                                blnFormulaFound = True
                            End If
                        End If
                    Next
                    ' The formula leaves arrFormulae before RemoveFormulaColumn runs, so its own
                    ' name does not keep the column.
                    If blnFormulaFound = True Then
                        arrFormulae.RemoveAt(iFC)
                        If Not myFormula.Formula.FormulaName Is Nothing Then
                            RemoveFormulaColumn(myFormula.Formula.FormulaName)
                        Else
                            RemoveFormulaColumn(myFormula.Statement.StatementName)
                        End If
                        ' The table row at the same index goes too, keeping the table and the list
                        ' aligned.
                        myFormulaTable.Rows.RemoveAt(iFC)
                        Dim blnFound As Boolean = False
                        iFO = 0
                        ' comboCalcFormulae, myFormulaViewTable and arrFormulaeView lose the same
                        ' index, so all three must list the formulas in the same order.
                        While iFO < arrFormulaeView.Count And blnFound = False
                            Dim mySearch As DocFormula = arrFormulaeView(iFO)
                            If mySearch.ID = myFormula.ID Then
                                blnFound = True
                                comboCalcFormulae.Properties.Items.RemoveAt(iFO)
                                myFormulaViewTable.Rows.RemoveAt(iFO)
                                arrFormulaeView.RemoveAt(iFO)
                            End If
                            iFO = iFO + 1
                        End While
                        ' Recursion takes out formulas that depend on the one just removed before
                        ' the scan starts again.
                        RemoveChildFormulae(myFormula.ID)
                        ' Removals shift the rows, so the scan starts again from the first row.
                        iFC = -1
                    End If
                End If
            End If
            iFC = iFC + 1
        End While
    End Sub

    ''' <summary>
    ''' Shows exactly one input for the chosen Else type and fills comboElseValue with the choices
    ''' for that type. Text that matches no case leaves the visibility as it was, with an empty
    ''' list.
    ''' </summary>
    Private Sub comboElseType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboElseType.SelectedIndexChanged
        ' The list is cleared first because this handler and the SelectedValueChanged one can both
        ' run for a single change; without the clear the items would be added twice.
        comboElseValue.Properties.Items.Clear()

        Select Case comboElseType.Text
            Case "Defined Value"
                txtElseValue.Visible = True
                comboElseValue.Visible = False
                lookupElseField.Visible = False
                bttnEditFormula.Visible = False
            Case "Running Total"
                txtElseValue.Visible = False
                comboElseValue.Visible = True
                lookupElseField.Visible = False
                bttnEditFormula.Visible = False
                ' Running totals offered are those already listed in comboCalcTotal, so any total
                ' removed from that combo is no longer offered.
                For iAloop = 0 To comboCalcTotal.Properties.Items.Count - 1
                    comboElseValue.Properties.Items.Add(comboCalcTotal.Properties.Items.Item(iAloop))
                Next
            Case "Field"
                txtElseValue.Visible = False
                comboElseValue.Visible = False
                lookupElseField.Visible = True
                bttnEditFormula.Visible = False

            Case "Existing Formula"
                txtElseValue.Visible = False
                comboElseValue.Visible = True
                lookupElseField.Visible = False
                bttnEditFormula.Visible = False
                For iAloop = 0 To comboCalcFormulae.Properties.Items.Count - 1
                    comboElseValue.Properties.Items.Add(comboCalcFormulae.Properties.Items.Item(iAloop))
                Next
            Case "Static Value"
                txtElseValue.Visible = False
                comboElseValue.Visible = True
                lookupElseField.Visible = False
                bttnEditFormula.Visible = False
                For iAloop = 0 To myStaticTable.Rows.Count - 1
                    comboElseValue.Properties.Items.Add(myStaticTable.Rows(iAloop).Item("sNAME"))
                Next
            Case "Formula"
                txtElseValue.Visible = False
                comboElseValue.Visible = False
                lookupElseField.Visible = False
                bttnEditFormula.Visible = True
        End Select
    End Sub
    ''' <summary>
    ''' Has the same body as the SelectedIndexChanged handler; a change to the Else choices has to
    ''' be made in both.
    ''' </summary>
    Private Sub comboElseType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboElseType.SelectedValueChanged
        comboElseValue.Properties.Items.Clear()

        Select Case comboElseType.Text
            Case "Defined Value"
                txtElseValue.Visible = True
                comboElseValue.Visible = False
                lookupElseField.Visible = False
                bttnEditFormula.Visible = False
            Case "Running Total"
                txtElseValue.Visible = False
                comboElseValue.Visible = True
                lookupElseField.Visible = False
                bttnEditFormula.Visible = False
                For iAloop = 0 To comboCalcTotal.Properties.Items.Count - 1
                    comboElseValue.Properties.Items.Add(comboCalcTotal.Properties.Items.Item(iAloop))
                Next
            Case "Field"
                txtElseValue.Visible = False
                comboElseValue.Visible = False
                lookupElseField.Visible = True
                bttnEditFormula.Visible = False

            Case "Existing Formula"
                txtElseValue.Visible = False
                comboElseValue.Visible = True
                lookupElseField.Visible = False
                bttnEditFormula.Visible = False
                For iAloop = 0 To comboCalcFormulae.Properties.Items.Count - 1
                    comboElseValue.Properties.Items.Add(comboCalcFormulae.Properties.Items.Item(iAloop))
                Next
            Case "Static Value"
                txtElseValue.Visible = False
                comboElseValue.Visible = True
                lookupElseField.Visible = False
                bttnEditFormula.Visible = False
                For iAloop = 0 To myStaticTable.Rows.Count - 1
                    comboElseValue.Properties.Items.Add(myStaticTable.Rows(iAloop).Item("sNAME"))
                Next
            Case "Formula"
                txtElseValue.Visible = False
                comboElseValue.Visible = False
                lookupElseField.Visible = False
                bttnEditFormula.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Removes the selected condition from the statement being edited and the matching rows from
    ''' the detail table.
    ''' </summary>
    Private Sub bttnRemoveCondition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveCondition.Click
        Try
            'get the selected row/index
            If FormulaDetailIndex() >= 0 Then
                ' blnRemoveCondition is True while the condition and its rows are being removed,
                ' and is set back to False afterwards.
                blnRemoveCondition = True
                Dim myLoopStatement As IfStatement
                ' A new formula not yet in the view list is edited through newStatement; otherwise
                ' the focused formula's statement is used.
                If blnNewFormula = True Then
                    myLoopStatement = newStatement
                Else
                    Dim myFormula As DocFormula = arrFormulaeView(gridviewFormulae.FocusedRowHandle)
                    myLoopStatement = myFormula.Statement
                End If
                ' FormulaDetailIndex() is called again here, so it has to return the same index as
                ' in the check above.
                myLoopStatement.Conditions.RemoveAt(FormulaDetailIndex)

                Dim selectedrow As Integer
                selectedrow = gridviewFormulaDetail.FocusedRowHandle

                ' Each condition takes two rows in the detail table. At row 0 the row and the one
                ' that moves up into its place are removed; the row count is checked after the
                ' first removal.
                If selectedrow = 0 Then
                    myFormulaDetailTable.Rows.RemoveAt(0)
                    If gridviewFormulaDetail.RowCount > 1 Then
                        myFormulaDetailTable.Rows.RemoveAt(0)
                    End If

                Else
                    ' For a selected row of 3, index 2 is removed twice, which takes out rows 2
                    ' and 3 because the second shifts down. A grid with a single row loses only
                    ' that row.
                    If gridviewFormulaDetail.RowCount > 1 Then
                        myFormulaDetailTable.Rows.RemoveAt(selectedrow - 1)
                        myFormulaDetailTable.Rows.RemoveAt(selectedrow - 1)
                    Else
                        myFormulaDetailTable.Rows.RemoveAt(selectedrow)
                    End If

                End If

                blnRemoveCondition = False
            End If

        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error removing the condition.", "Error", False, False)

        End Try

    End Sub

    ''' <summary>
    ''' Every component added to the design panel marks the report as changed; subreports are also
    ''' linked to this form and tracked.
    ''' </summary>
    Private Sub designPanel_ComponentAdded(ByVal sender As Object, ByVal e As System.ComponentModel.Design.ComponentEventArgs) Handles designPanel.ComponentAdded
        ' A subreport gets myDad as myMain and this form as myMum, then joins arrSubReports.
        If TypeOf (e.Component) Is mySubreport Then
            CType(e.Component, mySubreport).myMain = myDad
            CType(e.Component, mySubreport).myMum = Me
            arrSubReports.Add(e.Component)
        End If
        blnModified = True
    End Sub

End Class
