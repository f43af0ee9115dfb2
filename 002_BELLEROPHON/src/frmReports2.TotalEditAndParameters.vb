' Handles the report designer form's preview tab, its running-total and formula editors, and its
' list of report parameters. Switching to a preview tab reads the report ID from the first
' comma-separated field of myReport.Tag. It then checks for parameter and static rows, first in
' memory and then in the database, and shows the matching frmReportParam dialogs before
' PreviewReport runs. The totals and formula code use the grid's focused row handle as a direct
' index into arrReportTotals, myTotalTable and arrFormulaeView, so those collections must stay in
' grid row order. The flags blnUpdatingPreview, blnCall, blnTabChanging and
' blnOpenTotalsAndFormulae keep these handlers from acting during programmatic changes.
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UA
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.Design
Imports DevExpress.XtraCharts
Imports DevExpress.XtraXmlSerializer
Imports s3GlobalBusinessCode.s3GBCode

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form


#Region " Preview, Totals and Formula Code "

    ''' <summary>
    ''' Nothing runs while blnUpdatingPreview or blnCall is set. Moving to any tab other than 0 with
    ''' a report loaded prepares a preview and may prompt for values first. Moving to tab 0, or
    ''' having no report loaded, tears the preview state down.
    ''' </summary>
    Private Sub designPanel_SelectedTabIndexChanged(ByVal sender As Object, _
                                                    ByVal e As System.EventArgs) Handles designPanel.SelectedTabIndexChanged
        If blnUpdatingPreview = False And blnCall = False Then
            Dim ParamPreview As Boolean
            Dim StaticPreview As Boolean
            Dim obj As Object
            Dim iReportID As Long
            ' Each tab change clears the pause flag, so a new preview always starts running.
            blnPausePreview = False
            ' Tab 0 is the designer and any other index is a preview. The Tag must be non-empty
            ' because the report ID is read from it.
            If designPanel.SelectedTabIndex <> 0 And myReport.Tag <> "" Then
                ' Clears any filter text left from an earlier parameter run, so the dialogs below
                ' build it again.
                sParamWhere = ""

                ' A new preview starts running, so the button offers to pause rather than resume.
                barBttnThread.Caption = "Pause Preview"
                barBttnThread.Enabled = True
                barProgressPreview.Enabled = True
                ' The Tag holds comma-separated values and the first is the report ID, so
                ' "42,Sales" gives 42. CLng throws on a non-numeric first field, and nothing here
                ' catches it.
                iReportID = CLng(Split(myReport.Tag, ",")(0))
                ParamPreview = False
                StaticPreview = False
                obj = Nothing
                ' Parameter rows already in memory decide the case without a query. The database
                ' is asked only when the table is empty, for example for a saved report whose
                ' parameters have not been loaded yet.
                If myReportParamTable.Rows.Count > 0 Then
                    ParamPreview = True
                Else
                    ' The TOP 1 query is only an existence check. ExecuteScalar returns the first
                    ' column of the first row, or Nothing when there are no rows, so any
                    ' non-Nothing result means at least one saved parameter.
                    myExecString = "SELECT TOP 1 SYSREPORTPARAMETERS FROM agREPORTPARAMETERS WHERE SYSREPORTS=" + iReportID.ToString
                    myExec.CommandText = myExecString
                    ' The shared command object is reused for both checks, so its text and
                    ' connection are set again each time.
                    myExec.Connection = myDad.myOleConnection
                    obj = myExec.ExecuteScalar
                    If (obj Is Nothing) = False Then
                        ParamPreview = True
                    End If

                End If
                ' Static values are detected the same two-step way as parameters.
                If myStaticTable.Rows.Count > 0 Then
                    StaticPreview = True
                Else
                    ' Resets obj so the result of the parameter query cannot be read as a static
                    ' hit.
                    obj = Nothing
                    myExecString = "SELECT TOP 1 SYSREPORTSTATIC FROM agREPORTSTATIC WHERE SYSREPORTS=" + iReportID.ToString
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    obj = myExec.ExecuteScalar
                    If (obj Is Nothing) = False Then
                        StaticPreview = True
                    End If
                End If
                ' There are four cases. With neither kind of value the report previews at once.
                ' Parameter-only and static-only reports show one dialog. When both exist, the
                ' parameter dialog comes first and the static one second. Cancelling any dialog
                ' sends the panel back to the designer tab.
                If ParamPreview = False And StaticPreview = False Then
                    'No parameter report
                    PreviewReport()
                Else
                    If ParamPreview = True Then
                        ' The result is True only when the dialog closed with OK.
                        If ShowParamForm("Parameter") = True Then
                            If StaticPreview = True Then
                                'For static and parameter report
                                If ShowParamForm("Static") = True Then
                                    PreviewReport()
                                Else
                                    ' blnTabChanging is set only around this programmatic switch
                                    ' to tab 0, so code that reads it can tell this switch from a
                                    ' user's click.
                                    blnTabChanging = True
                                    designPanel.SelectedTabIndex = 0
                                    blnTabChanging = False
                                End If
                            Else
                                'For paramter only report
                                PreviewReport()
                            End If
                        Else
                            'User has closed the form without selecting, validating or closing the report.
                            blnTabChanging = True
                            designPanel.SelectedTabIndex = 0
                            blnTabChanging = False
                        End If
                    Else
                        'For static only report
                        If ShowParamForm("Static") = True Then
                            PreviewReport()
                        Else
                            'User has closed the form without selecting, validating or closing the report.
                            blnTabChanging = True
                            designPanel.SelectedTabIndex = 0
                            blnTabChanging = False
                        End If
                    End If


                End If
                ' Restores the normal cursor once the queries and dialogs are finished.
                Cursor.Current = Cursors.Default
            Else
                ' On leaving the preview, the recorded parameter-form IDs are cleared and the
                ' pause button and progress bar are disabled until the next preview.
                arrParamFormIDs.Clear()
                If blnCall = False Then t.Abort()
                barBttnThread.Enabled = False
                barProgressPreview.Enabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens a new frmReportParam modally, with sDialogType "Parameter" or "Static" choosing the
    ''' set it edits. It gets myDad and this form as myMum. It returns True only for
    ''' DialogResult.OK, so Cancel or closing the window gives False.
    ''' </summary>
    Function ShowParamForm(ByVal sType As String) As Boolean
        Dim myParamForm As New frmReportParam
        myParamForm.myDad = myDad
        myParamForm.myMum = Me
        myParamForm.sDialogType = sType
        If myParamForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return True
        Else : Return False
        End If
    End Function

    ''' <summary>
    ''' Shows the one control that matches the evaluation type: the field lookup for "Change Of
    ''' Field", the group combo for "Change Of Group", or the edit button for "Formula". The match
    ''' is on exact display text, and any other text, including empty, hides all three.
    ''' </summary>
    Private Sub comboTotEvalType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboTotEvalType.SelectedIndexChanged
        Select Case comboTotEvalType.Text
            Case "Change Of Field"

                comboGroupTotEval.Visible = False
                lookupFieldTotEval.Visible = True
                bttnEditEval.Visible = False
            Case "Change Of Group"

                comboGroupTotEval.Visible = True
                lookupFieldTotEval.Visible = False
                bttnEditEval.Visible = False
            Case "Formula"

                comboGroupTotEval.Visible = False
                lookupFieldTotEval.Visible = False
                bttnEditEval.Visible = True
            Case Else

                comboGroupTotEval.Visible = False
                lookupFieldTotEval.Visible = False
                bttnEditEval.Visible = False

        End Select

    End Sub
    ''' <summary>
    ''' Shows the reset-target control by the same rules as the evaluation type above, using the
    ''' reset controls.
    ''' </summary>
    Private Sub comboTotResetType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboTotResetType.SelectedIndexChanged

        Select Case comboTotResetType.Text
            Case "Change Of Field"

                comboGroupTotReset.Visible = False
                lookupFieldTotReset.Visible = True
                bttnEditReset.Visible = False
            Case "Change Of Group"

                comboGroupTotReset.Visible = True
                lookupFieldTotReset.Visible = False
                bttnEditReset.Visible = False
            Case "Formula"

                comboGroupTotReset.Visible = False
                lookupFieldTotReset.Visible = False
                bttnEditReset.Visible = True
            Case Else

                comboGroupTotReset.Visible = False
                lookupFieldTotReset.Visible = False
                bttnEditReset.Visible = False
        End Select


    End Sub
    ''' <summary>
    ''' Acts only when a data row has focus, since negative handles mean no row or a group row. It
    ''' relabels the add button to Save before calling SetTotalEdit with False.
    ''' </summary>
    Private Sub bttnEditTotal_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles bttnEditTotal.Click
        If gridviewTotals.FocusedRowHandle >= 0 Then
            bttnAddTotal.Text = "Save"
            SetTotalEdit(False)
        End If

    End Sub

    ''' <summary>
    ''' Fills the total editors from the focused running total. The row handle indexes both
    ''' arrReportTotals and myTotalTable, so both must match the grid's row order. Any exception is
    ''' reported with a generic message and leaves the editors partly filled.
    ''' </summary>
    Private Sub DisplayRunningTotal()
        Try
            If gridviewTotals.FocusedRowHandle >= 0 Then
                Dim myTotal As ReportTotal = arrReportTotals.Item(gridviewTotals.FocusedRowHandle)
                Dim myRunTotal As RunningTotal = myTotal.rTotal
                'Set Value for Fields or Values
                If myTotalTable.Rows(gridviewTotals.FocusedRowHandle).Item("Value Type") = "Field" Then
                    radiogroupTotal.SelectedIndex = 0
                    ' The loop does not stop on a match, so if several rows share the sFRFIELD,
                    ' the last index wins. With no match, the lookup keeps its previous selection.
                    For iAloop = 0 To myFieldTable.Rows.Count - 1
                        If myFieldTable.Rows(iAloop).Item("sFRFIELD") = myRunTotal.FrField Then
                            lookupTotal.ItemIndex = iAloop
                        End If
                    Next
                Else
                    radiogroupTotal.SelectedIndex = 1
                    comboTotal.EditValue = myTotalTable.Rows(gridviewTotals.FocusedRowHandle).Item("Value Name")
                End If

                comboboxTotalType.EditValue = myRunTotal.Type
                'Set Evaluation 
                comboTotEvalType.EditValue = myRunTotal.EvalType
                comboTotResetType.EditValue = myRunTotal.ResetType
                Dim blnFound As Boolean = False
                Select Case myRunTotal.EvalType
                    Case "Change Of Field"
                        blnFound = False
                        iAloop = 0
                        ' Unlike the value lookup above, this stops at the first row whose
                        ' sFRFIELD equals the evaluation field's Name. With no match, the lookup
                        ' is left unchanged.
                        Do While iAloop < myFieldTable.Rows.Count And blnFound = False
                            If myFieldTable.Rows(iAloop).Item("sFRFIELD") = myRunTotal.EvalField.Name Then
                                lookupFieldTotEval.EditValue = myFieldTable.Rows(iAloop).Item("sFRFIELD")
                                blnFound = True
                            End If
                            iAloop = iAloop + 1
                        Loop
                    Case "Change Of Group"
                        ' A group is stored by value, so it is assigned straight to the combo.
                        comboGroupTotEval.EditValue = myRunTotal.EvalGroup
                    Case "Formula"
                        blnFound = False
                        iAloop = 0
                        ' The formula is matched by ID in arrFormulae, and the button shows that
                        ' formula's statement name. With no match, the button keeps the text from
                        ' the previously shown total.
                        Do While iAloop < arrFormulae.Count And blnFound = False
                            Dim myFormula As DocFormula = arrFormulae.Item(iAloop)
                            If myFormula.ID = myRunTotal.EvalFormula Then
                                bttnEditEval.Text = myFormula.Statement.StatementName
                                blnFound = True
                            End If
                            iAloop = iAloop + 1
                        Loop
                End Select
                'Set Reset
                Select Case myRunTotal.ResetType
                    ' The reset target is resolved the same way as the evaluation target above:
                    ' field by name, group directly, formula by ID.
                    Case "Change Of Field"
                        blnFound = False
                        iAloop = 0
                        Do While iAloop < myFieldTable.Rows.Count And blnFound = False
                            If myFieldTable.Rows(iAloop).Item("sFRFIELD") = myRunTotal.ResetField.Name Then
                                lookupFieldTotReset.EditValue = myFieldTable.Rows(iAloop).Item("sFRFIELD")
                                blnFound = True
                            End If
                            iAloop = iAloop + 1
                        Loop
                    Case "Change Of Group"
                        Me.comboGroupTotReset.EditValue = myRunTotal.ResetGroup
                    Case "Formula"
                        blnFound = False
                        iAloop = 0
                        Do While iAloop < arrFormulae.Count And blnFound = False
                            Dim myFormula As DocFormula = arrFormulae.Item(iAloop)
                            If myFormula.ID = myRunTotal.ResetFormula Then
                                bttnEditReset.Text = myFormula.Statement.StatementName
                                blnFound = True
                            End If
                            iAloop = iAloop + 1
                        Loop
                End Select
            End If
        Catch ex As Exception
            ' Any failure while reading the total or its table row ends in this single generic
            ' message.
            cMsgBoxOK("OK", "There was an error displaying the running total.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Skipped while blnOpenTotalsAndFormulae is set, so loading the grid does not refresh the
    ''' editors once for every row that briefly gets focus.
    ''' </summary>
    Private Sub gridviewTotals_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewTotals.FocusedRowChanged
        If blnOpenTotalsAndFormulae = False Then
            DisplayRunningTotal()
        End If
    End Sub

    Private Sub barEditGridSize_EditValueChanged(ByVal sender As Object, _
                                                 ByVal e As System.EventArgs) Handles barEditGridSize.EditValueChanged
        ' CLng uses banker's rounding on fractional input, so 7.5 becomes 8 and 6.5 becomes 6.
        SetGridSize(CLng(barEditGridSize.EditValue))
    End Sub

    ''' <summary>
    ''' Puts the focused formula into edit mode. A plain calculation, one with a FormulaName, is
    ''' rebuilt as text in txtCalc. A conditional statement, one without a FormulaName, is shown
    ''' through the condition panels and the Else controls. blnNewFormula is set to False and
    ''' arrTempFormulae is emptied to mark that an existing formula is being edited.
    ''' </summary>
    Private Sub bttnFormulaEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnFormulaEdit.Click
        Try
            blnNewFormula = False
            arrTempFormulae.Clear()
            If gridviewFormulae.FocusedRowHandle >= 0 Then
                Dim iCount As Integer
                iCount = 0
                ' Replaces the Edit and New panel with Save and Cancel, and unlocks the Else
                ' editors and the condition buttons.
                pnlSaveCancel.Visible = True
                pnlEditNew.Visible = False
                comboElseType.Properties.ReadOnly = False
                comboElseValue.Properties.ReadOnly = False
                txtElseValue.Properties.ReadOnly = False
                comboElseValue.Properties.ReadOnly = False
                lookupElseField.Properties.ReadOnly = False
                bttnEditFormula.Properties.ReadOnly = False
                bttnAddConditon.Enabled = True
                bttnRemoveCondition.Enabled = True
                ' The row handle indexes arrFormulaeView, which follows the grid, not arrFormulae.
                Dim selFormula As DocFormula = arrFormulaeView.Item(gridviewFormulae.FocusedRowHandle)
                If (selFormula.Formula.FormulaName Is Nothing) = False Then
                    blnIf = False
                    pnlConditions.Visible = False
                    pnlCalcIf.Visible = False
                    pnlIf.Visible = False
                    Dim myFormula As Formula = selFormula.Formula
                    ' Each operation is appended in list order. A bracket operation adds only its
                    ' bracket. Otherwise every part that is set is joined with no separators, in
                    ' the order condition, m, field, formula, number, text, total. For example, a
                    ' field "Amount" followed by m "*" and Number 2 gives "Amount*2".
                    For iCount = 0 To myFormula.Operations.Count - 1
                        Dim myOp As Operation = myFormula.Operations.Item(iCount)
                        If myOp.LBracket = True Then
                            ' txtCalc is not cleared here, so the text is added after whatever the
                            ' box already holds.
                            txtCalc.Text = txtCalc.Text + "("
                        ElseIf myOp.RBracket = True Then
                            txtCalc.Text = txtCalc.Text + ")"
                        Else
                            If (myOp.Condition Is Nothing) = False Then
                                txtCalc.Text = txtCalc.Text + myOp.Condition
                            End If
                            If (myOp.m Is Nothing) = False Then
                                txtCalc.Text = txtCalc.Text + myOp.m
                            End If
                            If (myOp.Field.Name Is Nothing) = False Then
                                txtCalc.Text = txtCalc.Text + myOp.Field.Name
                            End If
                            ' A nested formula shows its statement name when it is a conditional
                            ' statement, and its formula name otherwise.
                            If myOp.myFormula.ID <> 0 Then
                                If (myOp.myFormula.Statement.StatementName Is Nothing) = False Then
                                    txtCalc.Text = txtCalc.Text + myOp.myFormula.Statement.StatementName
                                Else
                                    txtCalc.Text = txtCalc.Text + myOp.myFormula.Formula.FormulaName
                                End If
                            End If
                            If (myOp.Number Is Nothing) = False Then
                                txtCalc.Text = txtCalc.Text + myOp.Number.ToString
                            End If
                            If (myOp.Text Is Nothing) = False Then
                                txtCalc.Text = txtCalc.Text + myOp.Text
                            End If
                            ' A total is shown as Type(target), for example "Sum(Amount)". A
                            ' field-based total takes precedence over a formula-based one.
                            If myOp.Total.iFieldID <> 0 Then
                                txtCalc.Text = txtCalc.Text + _
                                myOp.Total.Type + "(" + myOp.Total.FrField + ")"
                            ElseIf myOp.Total.iFormulaID <> 0 Then
                                txtCalc.Text = txtCalc.Text + _
                                myOp.Total.Type + "(" + myOp.Total.FormulaName + ")"
                            End If
                        End If
                    Next
                    ' Keeps the loaded formula in newFormula so the save step works on it.
                    Me.newFormula = myFormula
                Else
                    blnIf = True
                    pnlConditions.Visible = True
                    pnlCalcIf.Visible = True
                    pnlIf.Visible = True
                    newStatement = selFormula.Statement
                    ' Clears the Else-modified flag, so only edits made from now on mark the Else
                    ' branch as changed.
                    newStatement.blnStatementElseMod = False
                    ' The Else type is set by checks in sequence, and a later one overrides an
                    ' earlier one. The order is field (index 1), formula (3 or 5), total (2),
                    ' literal value (0), then static (4). So if both a value and a static are set,
                    ' static is shown.
                    If (newStatement.sElse.ifField.ActName Is Nothing) = False Then
                        comboElseType.SelectedIndex = 1
                        lookupElseField.EditValue = newStatement.sElse.ifField.Name
                    End If
                    If newStatement.sElse.ifFormula <> 0 Then
                        Dim myFormula As DocFormula
                        iCount = 0
                        Dim blnFound As Boolean = False
                        Do While iCount < arrFormulae.Count And blnFound = False
                            myFormula = arrFormulae.Item(iCount)
                            ' A visible formula goes into the value combo with type 3, and a
                            ' hidden one into the formula button with type 5. Either way its
                            ' statement name is used when present, else its formula name.
                            If myFormula.ID = newStatement.sElse.ifFormula Then
                                Dim myElseFormula As DocFormula = arrFormulae.Item(iCount)
                                If myElseFormula.Visible = True Then
                                    comboElseType.SelectedIndex = 3
                                    If (CType(arrFormulae.Item(iCount), DocFormula).Statement.StatementName Is Nothing) = False Then
                                        comboElseValue.EditValue = CType(arrFormulae.Item(iCount), DocFormula).Statement.StatementName
                                        blnFound = True
                                    Else
                                        comboElseValue.EditValue = CType(arrFormulae.Item(iCount), DocFormula).Formula.FormulaName
                                        blnFound = True
                                    End If
                                Else
                                    comboElseType.SelectedIndex = 5
                                    If (CType(arrFormulae.Item(iCount), DocFormula).Statement.StatementName Is Nothing) = False Then
                                        bttnEditFormula.EditValue = CType(arrFormulae.Item(iCount), DocFormula).Statement.StatementName
                                        blnFound = True
                                    Else
                                        bttnEditFormula.EditValue = CType(arrFormulae.Item(iCount), DocFormula).Formula.FormulaName
                                        blnFound = True
                                    End If
                                End If
                            End If
                            iCount = iCount + 1
                        Loop

                    End If
                    ' The Else total is written as Type(FrField) for a field total, or as
                    ' Type(FormulaName) for a formula total.
                    If newStatement.sElse.ifTotal.iFieldID <> 0 Then
                        comboElseType.SelectedIndex = 2
                        comboElseValue.EditValue = _
                        newStatement.sElse.ifTotal.Type + "(" + newStatement.sElse.ifTotal.FrField + ")"
                    ElseIf newStatement.sElse.ifTotal.iFormulaID <> 0 Then
                        comboElseType.SelectedIndex = 2
                        comboElseValue.EditValue = _
                        newStatement.sElse.ifTotal.Type + "(" + newStatement.sElse.ifTotal.FormulaName + ")"
                    End If
                    If (newStatement.sElse.ifValue Is Nothing) = False Then
                        comboElseType.SelectedIndex = 0
                        txtElseValue.Text = newStatement.sElse.ifValue
                    End If
                    If newStatement.sElse.ifStatic.ID <> 0 Then
                        comboElseType.SelectedIndex = 4
                        comboElseValue.EditValue = newStatement.sElse.ifStatic.Name
                    End If
                    ' When detail rows exist, the condition at FormulaDetailIndex() becomes the
                    ' working formula. Otherwise newFormula is reset and given a fresh, empty
                    ' operations list.
                    If myFormulaDetailTable.Rows.Count > 0 Then
                        newFormula = newStatement.Conditions.Item(FormulaDetailIndex())
                    Else
                        newFormula = Nothing
                        newFormula.Operations = New Collections.ArrayList
                    End If

                    ' Each condition's then-modified flag is cleared on the local copy, which is
                    ' then stored back into the list at the same index.
                    For iCount = 0 To newStatement.Conditions.Count - 1
                        Dim myFormula As Formula = newStatement.Conditions.Item(iCount)
                        'Formula mod THEN
                        myFormula.blnFormulaThenMod = False
                        newStatement.Conditions.Item(iCount) = myFormula
                    Next
                End If 'END IF FORMULA
                ' Disables the formula grid so the focused formula cannot change while editing.
                ' The detail grid becomes editable and the other tabs are disabled through
                ' DisableTabsForFormula.
                gridFormulae.Enabled = False
                gridviewFormulaDetail.OptionsBehavior.Editable = True
                DisableTabsForFormula(True)
            End If
        Catch ex As Exception
            ' Any failure while loading the formula into the editors shows this generic message.
            cMsgBoxOK("OK", "There was an error editing the formula.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Clicking the text editor's button and pressing Enter in it both add the typed text to the
    ''' formula through AddFormulaTxt.
    ''' </summary>
    Private Sub bttnFormTxt_ButtonClick(ByVal sender As Object, _
                                        ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnFormTxt.ButtonClick
        AddFormulaTxt()
    End Sub

    Private Sub bttnFormTxt_KeyUp(ByVal sender As Object, _
                                  ByVal e As System.Windows.Forms.KeyEventArgs) Handles bttnFormTxt.KeyUp
        If e.KeyCode = Keys.Enter Then
            AddFormulaTxt()
        End If
    End Sub

    ''' <summary>
    ''' Empty handler; a click on the edit tab control does nothing.
    ''' </summary>
    Private Sub XtraTabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabControlEdit.Click
    End Sub
#End Region

#Region " Parameter Report Code "

    ''' <summary>
    ''' Adds the focused available field as a report parameter. A field counts as a duplicate when
    ''' both its actual field name and its table equal an existing row's, compared as case-sensitive
    ''' strings. A new row gets its data type from GetColumnDataType and the default operation
    ''' "Equal To".
    ''' </summary>
    Private Sub bttnAddParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAddParameter.Click
        Try
            Dim blnParamDuplicate As Boolean = False
            Dim iCount As Integer = gridViewParamFields.FocusedRowHandle
            If iCount >= 0 Then
                Dim myParamRow As DataRow
                myParamRow = gridViewParamFields.GetDataRow(iCount)
                ' Every existing row is checked without stopping early, and a single match is
                ' enough to refuse the add.
                For Each myExistingRow As DataRow In myReportParamTable.Rows
                    If myExistingRow.Item("sACTFIELDNAME").ToString = myParamRow.Item("Act Field").ToString AndAlso _
                       myExistingRow.Item("sFIELDTABLE").ToString = myParamRow.Item("Table").ToString Then
                        blnParamDuplicate = True
                    End If
                Next
                If blnParamDuplicate = False Then
                    Dim myRow As DataRow = myReportParamTable.NewRow
                    myRow.Item("sACTFIELDNAME") = myParamRow.Item("Act Field")
                    myRow.Item("sFRFIELD") = myParamRow.Item("Field")
                    myRow.Item("sFIELDTABLE") = myParamRow.Item("Table")
                    myRow.Item("sDATATYPE") = GetColumnDataType(myParamRow.Item("Table"), myParamRow.Item("Act Field"))
                    myRow.Item("sOP") = "Equal To"
                    myReportParamTable.Rows.Add(myRow)
                Else
                    cMsgBoxOK("OK", "Parameter already exists", "Parameter Exists", False, False)
                End If
            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error adding the parameter field.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Only the "Operation" column is editable. Moving focus to any other column makes the whole
    ''' view read-only again.
    ''' </summary>
    Private Sub gridViewReportParam_FocusedColumnChanged(ByVal sender As Object, _
                                                         ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles gridViewReportParam.FocusedColumnChanged
        If e.FocusedColumn.Caption = "Operation" Then
            gridViewReportParam.OptionsBehavior.Editable = True
        Else
            gridViewReportParam.OptionsBehavior.Editable = False
        End If
    End Sub

    ''' <summary>
    ''' The focused row handle is used as the table position, so removal relies on the grid showing
    ''' the rows in table order.
    ''' </summary>
    Private Sub bttnRemoveParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveParameter.Click
        If gridViewReportParam.FocusedRowHandle >= 0 Then
            myReportParamTable.Rows.RemoveAt(gridViewReportParam.FocusedRowHandle)
        End If
    End Sub

#End Region

#Region " UNUSED "

    ''' <summary>
    ''' Empty handler; toolbar creation needs no extra work here.
    ''' </summary>
    Private Sub XrDesignBarManager1_CreateToolbar(ByVal sender As Object, ByVal e As DevExpress.XtraBars.CreateToolbarEventArgs) Handles XrDesignBarManager1.CreateToolbar

    End Sub
    ''' <summary>
    ''' Empty handler; dock panel registration needs no extra work here.
    ''' </summary>
    Private Sub XrDesignDockManager1_RegisterDockPanel(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking.DockPanelEventArgs) Handles XrDesignDockManager1.RegisterDockPanel

    End Sub
#End Region

End Class
