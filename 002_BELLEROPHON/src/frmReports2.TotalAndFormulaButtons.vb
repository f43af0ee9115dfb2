' Handles the report form's buttons for running totals and formulas. It removes a running total
' and clears every formula reference to it, switches total editing on and off, and trims or clears
' the formula being typed into the calculator. It also starts a new calculated or conditional
' formula and saves its child formulas. The methods share form-level state: arrReportTotals is
' read and removed by the same row handle as myTotalTable, arrFormulae is mirrored in
' arrFormulaeView, and newFormula and newStatement hold the formula in progress. arrTempFormulae
' is cleared when a formula starts and later committed under a parent ID by SaveChildFormulae.
' Report columns use a "#" prefix for totals and "*" for formulas.
Imports ADODB
Imports Microsoft.DirectX.Direct3D
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Repository


Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Removes the focused running total after confirmation, then resets every formula operation,
    ''' Else value, Then value and condition operation that referred to it, so no formula keeps a
    ''' reference to the removed total.
    ''' </summary>
    Private Sub bttnRemoveTotal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnRemoveTotal.Click

        Try

            ' Nothing below runs unless the confirmation dialog returns 1.
            If s3GBCode.cMsgBox("Yes", "No", "Remove Selected Running Total Along With Any Related Data?", "Remove Running Total", False, False) = 1 Then

                If gridviewTotals.FocusedRowHandle >= 0 Then

                    ' arrReportTotals and myTotalTable are both addressed with the focused row
                    ' handle, so they must keep the same order; both lose that index together at
                    ' the end.
                    Dim myTotal As ReportTotal = arrReportTotals(gridviewTotals.FocusedRowHandle)

                    Dim myRt As RunningTotal = myTotal.rTotal

                    ' The combo item text is the total type followed by the value name in
                    ' parentheses, so a Sum total on Amount is listed as "Sum(Amount)".
                    comboCalcTotal.Properties.Items.Remove(myTotalTable.Rows(gridviewTotals.FocusedRowHandle)("Type") + "(" + myTotalTable.Rows(gridviewTotals.FocusedRowHandle)("Value Name") + ")")

                    ' Total columns in myReportTotals are named "#" plus the name
                    ' GetTotalColumnName builds from the running total.
                    myReportTotals.Columns.Remove("#" + GetTotalColumnName(myRt))
                    Dim blnCleanedUpFormula As Boolean = False
                    Dim iFormula, iOp, iCond As Integer
                    For iFormula = 0 To arrFormulae.Count - 1
                        blnCleanedUpFormula = False
                        Dim myFormula As DocFormula = arrFormulae(iFormula)
                        If Not myFormula.Formula.FormulaName Is Nothing Then
                            For iOp = 0 To myFormula.Formula.Operations.Count - 1
                                Dim myOp As Operation = myFormula.Formula.Operations(iOp)
                                ' An operation refers to a total when it has a formula name or a
                                ' nonzero field ID; operations with neither are skipped.
                                If Not myOp.Total.FormulaName Is Nothing Or myOp.Total.iFieldID <> 0 Then
                                    ' A match compares the field name when the total is built on a
                                    ' field (iFieldID nonzero) and the formula name otherwise, and
                                    ' also requires the same type, matching the Value Name and
                                    ' Type columns of the focused row.
                                    If If(myOp.Total.iFieldID <> 0, myOp.Total.FrField, myOp.Total.FormulaName) = myTotalTable.Rows(gridviewTotals.FocusedRowHandle)("Value Name") And myOp.Total.Type = myTotalTable.Rows(gridviewTotals.FocusedRowHandle)("Type") Then
                                        ' The reference becomes an empty RunningTotal and the
                                        ' operation becomes the number 0 in place of the removed
                                        ' total.
                                        myOp.Total = New RunningTotal
                                        myOp.Number = "0"
                                        ' The edited operation is stored back into the operation
                                        ' list at the same index.
                                        myFormula.Formula.Operations(iOp) = myOp
                                        blnCleanedUpFormula = True

                                    End If

                                End If
                            Next
                        Else
                            ' Conditional formulas are checked in three places: the Else result
                            ' here, each condition's Then result, and each condition's own
                            ' operations.
                            If Not myFormula.Statement.sElse.ifTotal.FormulaName Is Nothing Or myFormula.Statement.sElse.ifTotal.iFieldID <> 0 Then
                                If If(myFormula.Statement.sElse.ifTotal.iFieldID <> 0, myFormula.Statement.sElse.ifTotal.FrField, myFormula.Statement.sElse.ifTotal.FormulaName) = myTotalTable.Rows(gridviewTotals.FocusedRowHandle)("Value Name") And myFormula.Statement.sElse.ifTotal.Type = myTotalTable.Rows(gridviewTotals.FocusedRowHandle)("Type") Then
                                    myFormula.Statement.sElse.ifTotal = New RunningTotal
                                    myFormula.Statement.sElse.ifValue = "0"

                                    blnCleanedUpFormula = True


                                End If
                            End If

                            For iOp = 0 To myFormula.Statement.Conditions.Count - 1
                                Dim myCond As Formula = myFormula.Statement.Conditions(iOp)
                                If Not myCond.sThen.ifTotal.FormulaName Is Nothing Or myCond.sThen.ifTotal.iFieldID <> 0 Then
                                    If If(myCond.sThen.ifTotal.iFieldID <> 0, myCond.sThen.ifTotal.FrField, myCond.sThen.ifTotal.FormulaName) = myTotalTable.Rows(gridviewTotals.FocusedRowHandle)("Value Name") And myCond.sThen.ifTotal.Type = myTotalTable.Rows(gridviewTotals.FocusedRowHandle)("Type") Then
                                        myCond.sThen.ifTotal = New RunningTotal
                                        myCond.sThen.ifValue = "0"
                                        blnCleanedUpFormula = True

                                    End If

                                End If


                                For iCond = 0 To myCond.Operations.Count - 1
                                    Dim myOp As Operation = myCond.Operations(iCond)
                                    If Not myOp.Total.FormulaName Is Nothing Or myOp.Total.iFieldID <> 0 Then
                                        If If(myOp.Total.iFieldID <> 0, myOp.Total.FrField, myOp.Total.FormulaName) = myTotalTable.Rows(gridviewTotals.FocusedRowHandle)("Value Name") And myOp.Total.Type = myTotalTable.Rows(gridviewTotals.FocusedRowHandle)("Type") Then
                                            myOp.Total = New RunningTotal
                                            myOp.Number = "0"
                                            myCond.Operations(iCond) = myOp
                                            blnCleanedUpFormula = True

                                        End If

                                    End If
                                Next
                                ' The condition is stored back after its Then value and operations
                                ' have been reset.
                                myFormula.Statement.Conditions(iOp) = myCond
                            Next

                        End If

                        ' Only changed formulas are pushed into arrFormulaeView, replacing any
                        ' entry with the same ID so both lists agree.
                        If blnCleanedUpFormula Then
                            For iOp = 0 To arrFormulaeView.Count - 1
                                Dim myOtherForm As DocFormula = arrFormulaeView(iOp)
                                If myOtherForm.ID = myFormula.ID Then
                                    arrFormulaeView(iOp) = myFormula

                                End If
                            Next
                        End If
                        arrFormulae(iFormula) = myFormula

                    Next
                    ' Removal waits until after the scan because the loop reads Value Name and
                    ' Type from the focused row of myTotalTable; removing it earlier would shift
                    ' rows and compare against the next total.
                    arrReportTotals.RemoveAt(gridviewTotals.FocusedRowHandle)
                    myTotalTable.Rows.RemoveAt(gridviewTotals.FocusedRowHandle)

                End If
                ' The field list, report and total display are refreshed whenever the user
                ' confirmed, even if no row was focused.
                RefreshFieldList()
                RefreshReport()
                DisplayRunningTotal()
            End If
        Catch ex As Exception
            ' Any exception shows one generic message; whatever was already removed before the
            ' failure stays removed.
            s3GBCode.cMsgBoxOK("OK", "There was an error removing the running total.", "Error", False, False)
        End Try

    End Sub


    ''' <summary>
    ''' Prepares for a new total: caption "Add", SetTotalEdit(False), and the total type, evaluation
    ''' and reset combos back to their first items.
    ''' </summary>
    Private Sub bttnNewTotal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnNewTotal.Click
        bttnAddTotal.Text = "Add"
        SetTotalEdit(False)

        comboboxTotalType.SelectedIndex = 0
        comboTotEvalType.SelectedIndex = 0
        comboTotResetType.SelectedIndex = 0


    End Sub
    ''' <summary>
    ''' Discards the temporary evaluation and reset formulas so the next edit starts without them,
    ''' and restores the "Save" caption.
    ''' </summary>
    Private Sub bttnTotalCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnTotalCancel.Click
        bttnAddTotal.Text = "Save"

        myTempEvalFormula = Nothing
        myTempResetFormula = Nothing
        SetTotalEdit(True)
    End Sub

    ''' <summary>
    ''' Backspace for the calculator: strips one piece of the last operation from the end of txtCalc
    ''' and clears it from the operation; the operation is dropped once nothing is left in it.
    ''' </summary>
    Private Sub bttnCalcBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnCalcBack.Click
        If newFormula.Operations.Count > 0 Then

            Dim myOp As Operation = newFormula.Operations(newFormula.Operations.Count - 1)
            Dim blnhandled As Boolean = False
            ' Checks run in a fixed priority order; blnhandled makes later checks that test it
            ' skip once a piece has been trimmed.
            If Not myOp.Number = Nothing Then
                blnhandled = True
                ' Mid(text, 1, length - n) keeps the first length - n characters, so "12+345" with
                ' Number 345 becomes "12+".
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOp.Number.ToString.Length)
                myOp.Number = Nothing
            End If
            If Not myOp.Condition = Nothing And Not blnhandled Then
                blnhandled = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOp.Condition.ToString.Length)
                myOp.Condition = Nothing
            End If
            If Not myOp.Field.Name = Nothing And Not blnhandled Then
                blnhandled = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOp.Field.Name.Length)
                myOp.Field = Nothing
            End If
            ' A nested formula is trimmed by its formula name here, or by its statement name below
            ' when it is conditional.
            If Not myOp.myFormula.Formula.FormulaName Is Nothing And Not blnhandled Then
                blnhandled = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOp.myFormula.Formula.FormulaName.ToString.Length)
                myOp.myFormula = Nothing
            End If
            If Not myOp.myFormula.Statement.StatementName Is Nothing And Not blnhandled Then
                blnhandled = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOp.myFormula.Statement.StatementName.ToString.Length)
                myOp.myFormula = Nothing
            End If
            If Not myOp.Condition = Nothing And Not blnhandled Then
                blnhandled = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOp.Condition.ToString.Length)
                myOp.Condition = Nothing
            End If
            If Not myOp.Number = Nothing And Not blnhandled Then
                blnhandled = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOp.Number.ToString.Length)
                myOp.Number = Nothing
            End If
            ' A bracket always takes exactly one character of txtCalc.
            If myOp.RBracket And Not blnhandled Then
                blnhandled = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - 1)
                myOp.RBracket = False
            End If
            If myOp.LBracket And Not blnhandled Then
                blnhandled = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - 1)
                myOp.LBracket = False
            End If
            ' A total is shown as Type(name), so its length is type plus name plus two
            ' parentheses: "Sum(Amount)" removes 3 + 6 + 2 = 11 characters. The field name is used
            ' when present, otherwise the formula name.
            If Not myOp.Total.FrField Is Nothing Or Not myOp.Total.FormulaName Is Nothing Then
                blnhandled = True
                If Not myOp.Total.FrField Is Nothing Then
                    txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - 2 - myOp.Total.FrField.Length - myOp.Total.Type.Length)
                Else
                    txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - 2 - myOp.Total.FormulaName.Length - myOp.Total.Type.Length)
                End If

                myOp.Total = New RunningTotal
            End If
            If Not myOp.Text Is Nothing Then
                blnhandled = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOp.Text.Length)
                myOp.Text = Nothing
            End If
            If Not myOp.m = Nothing And Not blnhandled Then
                blnhandled = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOp.m.ToString.Length)
                myOp.m = Nothing
            End If

            ' The operation is removed only when every part is empty, including both total IDs;
            ' otherwise the trimmed operation is written back at the last index.
            If myOp.Condition = Nothing And myOp.Field.ActName = Nothing And myOp.myFormula.Statement.StatementName = Nothing And myOp.myFormula.Formula.FormulaName = Nothing And Not myOp.LBracket And myOp.Number = Nothing And myOp.m = Nothing And Not myOp.RBracket And myOp.Text = Nothing And myOp.Total.iFieldID = 0 And myOp.Total.iFormulaID = 0 Then
                newFormula.Operations.RemoveAt(newFormula.Operations.Count - 1)

            Else
                newFormula.Operations(newFormula.Operations.Count - 1) = myOp

            End If


        End If

    End Sub


    ''' <summary>
    ''' Clears the display text, the operation list and sText together so none of them holds parts
    ''' the others lack.
    ''' </summary>
    Private Sub bttnCalcClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnCalcClear.Click
        txtCalc.Text = ""
        newFormula.Operations.Clear()
        newFormula.sText = ""

    End Sub

    ''' <summary>
    ''' Starts a new formula named from txtNewFormula; nothing happens when FixNull of that text is
    ''' an empty string.
    ''' </summary>
    Private Sub bttnNewFormula_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnNewFormula.Click
        If Not s3GBCode.FixNull(txtNewFormula.Text) = "" Then
            pnlSaveCancel.Visible = True
            pnlEditNew.Visible = False
            myFormulaDetailTable.Rows.Clear()

            blnNewFormula = True
            ' arrTempFormulae gathers child formulas created while this formula is edited;
            ' SaveChildFormulae later commits them under the parent.
            arrTempFormulae.Clear()
            comboElseType.Properties.ReadOnly = False
            comboElseValue.Properties.ReadOnly = False
            txtElseValue.Properties.ReadOnly = False
            comboElseValue.Properties.ReadOnly = False
            lookupElseField.Properties.ReadOnly = False
            bttnEditFormula.Properties.ReadOnly = False

            bttnAddConditon.Enabled = True
            bttnRemoveCondition.Enabled = True
            ' newFormula is created with an empty operation list in both modes, including for a
            ' conditional formula.
            newFormula = New Formula
            newFormula.Operations = New ArrayList
            newFormula.FormulaName = txtNewFormula.Text

            ' Index 0 builds a calculated formula, hiding the If panels and adding one blank
            ' detail row. Any other index builds a conditional statement with the same name and an
            ' empty condition list.
            If radiogroupFormula.SelectedIndex = 0 Then
                blnIf = False

                pnlIf.Visible = False
                pnlCalcIf.Visible = False
                pnlConditions.Visible = False
                bttnPopupSave.Visible = False
                Dim myDRMain As DataRow = myFormulaDetailTable.NewRow

                myFormulaDetailTable.Rows.Add(myDRMain)


            Else
                blnIf = True
                pnlIf.Visible = True
                pnlConditions.Visible = True
                pnlCalcIf.Visible = True
                newStatement = New IfStatement
                newStatement.StatementName = txtNewFormula.Text
                newStatement.Conditions = New ArrayList
                bttnPopupSave.Visible = True
            End If
            ' While the new formula is edited, the detail grid is editable, the formula list is
            ' disabled and DisableTabsForFormula(True) turns the other tabs off.
            gridviewFormulaDetail.OptionsBehavior.Editable = True

            gridFormulae.Enabled = False
            txtNewFormula.Text = ""
            DisableTabsForFormula(True)
        End If

    End Sub

    ''' <summary>
    ''' Removes every FormulaField whose FormulaID equals iID. The index advances only when nothing
    ''' is removed because RemoveAt shifts the next entry into the current slot. With IDs 5, 5, 7
    ''' and iID 5, it removes at 0 twice and then steps past 7.
    ''' </summary>
    Private Sub RemoveFormulaFields(ByVal iID As Long)
        Dim i As Integer = 0
        While i < arrFormulaFields.Count
            Dim myField As FormulaField = arrFormulaFields(i)
            If myField.FormulaID = iID Then
                arrFormulaFields.RemoveAt(i)
            Else
                i = i + 1
            End If
        End While

    End Sub

    ''' <summary>
    ''' Commits each temporary child formula under the parent: sets topFormula to the parent ID,
    ''' adds a row to myFormulaTable, registers its fields, ensures a report column exists and hands
    ''' it to AddFormula.
    ''' </summary>
    Private Sub SaveChildFormulae(ByVal myParentFormula As DocFormula)
        Dim iLoop As Integer = 0

        Dim iIf As Integer = 0

        For iIf = 0 To arrTempFormulae.Count - 1
            Dim myTempFormula As DocFormula = arrTempFormulae(iIf)
            myTempFormula.topFormula = myParentFormula.ID
            Dim myDR As DataRow = myFormulaTable.NewRow
            If Not myTempFormula.Formula.FormulaName Is Nothing Then
                myDR("Formula") = myTempFormula.Formula.FormulaName
                myDR("Type") = "Calculated"
                myDR("ID") = myTempFormula.ID

                AddFormulaFields(myTempFormula.Formula, myTempFormula.ID)

                Dim myColumn As New DataColumn
                myColumn.DataType = GetType(Object)

                ' Formula columns are "*" plus the name, with "*False" appended when hidden, so a
                ' hidden "Net" becomes column "*Net*False" while its caption stays "*Net".
                myColumn.ColumnName = "*" + myTempFormula.Formula.FormulaName
                myColumn.Caption = "*" + myTempFormula.Formula.FormulaName
                If Not myTempFormula.Visible Then
                    myColumn.ColumnName = myColumn.ColumnName + "*False"
                End If
                ' An existing column with the same name is kept rather than added twice.
                If Not myReportFormulas.Columns.Contains(myColumn.ColumnName) Then
                    myReportFormulas.Columns.Add(myColumn)

                End If
                myFormulaTable.Rows.Add(myDR)

            Else
                Dim myIf As New ifThen
                Dim iP As Integer

                myDR("ID") = myTempFormula.ID
                myDR("Formula") = myTempFormula.Statement.StatementName
                myDR("Type") = "Conditional"

                ' A nonzero iTempFormula means the Else result was pointed at another formula
                ' during editing. Hidden formulas tied to the old ifFormula, whether the formula
                ' itself or its children via topFormula, are removed with their columns before
                ' ifFormula takes the new value.
                If Not myTempFormula.Statement.sElse.iTempFormula = 0 Then
                    iP = 0

                    ' As in RemoveFormulaFields, iP advances only when the current entry is kept.
                    While iP < arrFormulae.Count
                        Dim myPFormula As DocFormula = arrFormulae(iP)

                        If Not myPFormula.Visible Then
                            If myPFormula.topFormula = myTempFormula.Statement.sElse.ifFormula Or myPFormula.ID = myTempFormula.Statement.sElse.ifFormula Then
                                arrFormulae.RemoveAt(iP)
                                If Not myPFormula.Formula.FormulaName Is Nothing Then
                                    RemoveFormulaColumn(myPFormula.Formula.FormulaName)
                                Else
                                    RemoveFormulaColumn(myPFormula.Statement.StatementName)
                                End If
                            Else
                                iP = iP + 1
                            End If
                        Else
                            iP = iP + 1
                        End If
                    End While
                    myTempFormula.Statement.sElse.ifFormula = myTempFormula.Statement.sElse.iTempFormula

                End If

                For iAloop = 0 To myTempFormula.Statement.Conditions.Count - 1
                    Dim myThen As Formula = myTempFormula.Statement.Conditions(iAloop)

                    ' Each condition's Then result gets the same replacement of hidden formulas
                    ' when its iTempFormula is nonzero.
                    If Not myThen.sThen.iTempFormula = 0 Then
                        iP = 0
                        While iP < arrFormulae.Count
                            Dim myPFormula As DocFormula = arrFormulae(iP)
                            If Not myPFormula.Visible Then
                                If myPFormula.topFormula = myThen.sThen.ifFormula Or myPFormula.ID = myThen.sThen.ifFormula Then
                                    arrFormulae.RemoveAt(iP)
                                    If Not myPFormula.Formula.FormulaName Is Nothing Then
                                        RemoveFormulaColumn(myPFormula.Formula.FormulaName)
                                    Else
                                        RemoveFormulaColumn(myPFormula.Statement.StatementName)
                                    End If
                                Else
                                    iP = iP + 1
                                End If
                            Else
                                iP = iP + 1
                            End If
                        End While
                        myThen.sThen.ifFormula = myThen.sThen.iTempFormula
                    End If
                    ' The updated condition is stored back, and its fields are registered under
                    ' the child formula's ID.
                    myTempFormula.Statement.Conditions(iAloop) = myThen
                    AddFormulaFields(myThen, myTempFormula.ID)
                Next iAloop

                Dim myCol As New DataColumn
                myCol.DataType = GetType(Object)
                myCol.ColumnName = "*" + myTempFormula.Statement.StatementName
                myCol.Caption = "*" + myTempFormula.Statement.StatementName
                If Not myTempFormula.Visible Then

                    myCol.ColumnName = myCol.ColumnName + "*False"
                End If
                If Not myReportFormulas.Columns.Contains(myCol.ColumnName) Then
                    myReportFormulas.Columns.Add(myCol)

                End If
                myFormulaTable.Rows.Add(myDR)

            End If
            ' AddFormula is called for every child, after its table row and report column have
            ' been set up.
            AddFormula(myTempFormula)

        Next

    End Sub

End Class
