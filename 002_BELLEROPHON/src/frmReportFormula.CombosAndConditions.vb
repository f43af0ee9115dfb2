' Lets the user build a formula, or one condition of a statement, by picking items from combo
' boxes, and rebuilds the text views of what has been built. The three Closed handlers first pick
' a target formula: newFormula when blnNewFormula is set, otherwise myDocFormula.Formula when
' radiogroupFormula is on index 0, otherwise the condition at FormulaDetailIndex. Each handler
' then either adds a first operation to an empty formula, fills the operand of a last operation
' that holds only an m or Condition value, or appends a new operation after a bracket. In each
' case it calls CheckPoint and echoes the pick into txtCalc. DisplayConditions turns myDocFormula
' into rows of myFormulaDetailTable and sets the Else editors, with blnLoaded False while it runs.
' comboThenType switches which Then editor is visible and fills its list.
Partial Public Class frmReportFormula
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub comboCalcFormulae_Closed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles comboCalcFormulae.Closed
        ' A negative SelectedIndex means the list closed with nothing chosen; the handler then
        ' skips to clearing EditValue, so the formula is left unchanged.
        If Not comboCalcFormulae.SelectedIndex < 0 Then
            Dim FormulaToAddTo As frmReports2.Formula
            Dim FieldOperation As frmReports2.Operation
            Dim BracketOperation As frmReports2.Operation

            ' The target is chosen again on every pick, so changing radiogroupFormula or
            ' FormulaDetailIndex between picks sends later operands to a different formula or
            ' condition.
            If blnNewFormula Then
                FormulaToAddTo = newFormula
            Else
                If radiogroupFormula.SelectedIndex = 0 Then
                    FormulaToAddTo = myDocFormula.Formula
                Else
                    FormulaToAddTo = myDocFormula.Statement.Conditions(FormulaDetailIndex)
                End If
            End If

            ' An empty formula always takes the pick as its first operation, whatever kind it is.
            If FormulaToAddTo.Operations.Count = 0 Then
                'New Formula
                FieldOperation = New frmReports2.Operation
                ' The combo index is used directly as the index into arrFormulaeView, so the combo
                ' items and that list must stay in the same order and count.
                FieldOperation.myFormula = myMum.arrFormulaeView.Item(comboCalcFormulae.SelectedIndex)
                CheckPoint()
                FormulaToAddTo.Operations.Add(FieldOperation)
                txtCalc.Text = txtCalc.Text & comboCalcFormulae.Text
            Else
                'Add to a formula.......
                'Get the last operation
                FieldOperation = FormulaToAddTo.Operations.Item(FormulaToAddTo.Operations.Count - 1)
                ' This branch matches only when the last operation has m or Condition set and
                ' every operand slot is empty: no field, static ID 0, no formula or statement
                ' name, Number at its default, both total IDs 0 and no Text. For example, a last
                ' operation with only Condition set takes the picked formula in place. A last
                ' operation that already holds a field matches neither branch, so nothing is
                ' added, although EditValue is still cleared.
                If (Not FieldOperation.m Is Nothing Or Not FieldOperation.Condition Is Nothing) And FieldOperation.Field.ActName Is Nothing And FieldOperation.opStaticValue.ID = 0 And FieldOperation.myFormula.Formula.FormulaName Is Nothing And FieldOperation.myFormula.Statement.StatementName Is Nothing And FieldOperation.Number = Nothing And FieldOperation.Total.iFieldID = 0 And FieldOperation.Total.iFormulaID = 0 And FieldOperation.Text Is Nothing Then
                    'Put an operator into an existing # FILED TO BE ADDED
                    FieldOperation.myFormula = myMum.arrFormulaeView.Item(comboCalcFormulae.SelectedIndex)
                    CheckPoint()
                    txtCalc.Text = txtCalc.Text & comboCalcFormulae.Text
                    ' Storing the operation back at the last index keeps the list current if
                    ' Operation is a structure, because Item would then return a copy; for a class
                    ' it stores the same reference again.
                    FormulaToAddTo.Operations.Item(FormulaToAddTo.Operations.Count - 1) = FieldOperation
                ElseIf FieldOperation.LBracket Or FieldOperation.RBracket Then
                    'Put a Bracket
                    BracketOperation = New frmReports2.Operation
                    ' After a bracket the formula becomes its own new operation rather than being
                    ' merged into the bracket's operation.
                    BracketOperation.myFormula = myMum.arrFormulaeView.Item(comboCalcFormulae.SelectedIndex)
                    FormulaToAddTo.Operations.Add(BracketOperation)
                    CheckPoint()
                    ' This branch appends SelectedItem, while the other branches append Text, so
                    ' both must give the same caption for txtCalc to read consistently.
                    txtCalc.Text = txtCalc.Text + comboCalcFormulae.SelectedItem
                End If
            End If
            ' The write-back follows radiogroupFormula only, so a formula built while
            ' blnNewFormula is set is also copied into myDocFormula.
            If radiogroupFormula.SelectedIndex = 0 Then
                myDocFormula.Formula = FormulaToAddTo
            Else
                myDocFormula.Statement.Conditions(FormulaDetailIndex) = FormulaToAddTo
            End If

        End If

        ' Clearing the value leaves the combo empty after each pick, so it works as a picker
        ' rather than holding a selection.
        comboCalcFormulae.EditValue = Nothing
    End Sub

    ''' <summary>
    ''' The body is empty; picks are handled only when the list closes.
    ''' </summary>
    Private Sub comboCalcFormulae_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboCalcFormulae.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Whenever the text changes, including when the pick handlers append to it, the caret moves to
    ''' the end so that further typing follows the last added item.
    ''' </summary>
    Private Sub txtCalc_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalc.EditValueChanged
        If Not txtCalc.EditValue Is Nothing Then
            txtCalc.SelectionLength = 0
            txtCalc.SelectionStart = txtCalc.EditValue.ToString.Length
        End If
    End Sub

    ''' <summary>
    ''' Builds a StaticValue from the myStaticTable row at the combo index, with SYSREPORTSTATIC as
    ''' ID and sNAME as Name. Unlike the formula and total handlers, it adds to FormulaToAddTo but
    ''' does not assign it back into myDocFormula.
    ''' </summary>
    Private Sub comboCalcStatic_Closed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles comboCalcStatic.Closed
        If Not comboCalcStatic.SelectedIndex < 0 Then
            Dim FormulaToAddTo As frmReports2.Formula
            Dim FieldOperation As frmReports2.Operation
            Dim StaticOperation As s3GBCode.StaticValue
            Dim NewOp As frmReports2.Operation

            If blnNewFormula Then
                FormulaToAddTo = newFormula
            Else
                If radiogroupFormula.SelectedIndex = 0 Then
                    FormulaToAddTo = myDocFormula.Formula
                Else
                    FormulaToAddTo = myDocFormula.Statement.Conditions(FormulaDetailIndex)
                End If
            End If
            If FormulaToAddTo.Operations.Count = 0 Then
                'New Formula
                FieldOperation = New frmReports2.Operation
                StaticOperation = New s3GBCode.StaticValue
                ' The row index equals the combo index, so the combo items must be listed in the
                ' same row order as myStaticTable.
                StaticOperation.ID = myMum.myStaticTable.Rows(comboCalcStatic.SelectedIndex).Item("SYSREPORTSTATIC")
                StaticOperation.Name = myMum.myStaticTable.Rows(comboCalcStatic.SelectedIndex).Item("sNAME")
                FieldOperation.opStaticValue = StaticOperation
                FormulaToAddTo.Operations.Add(FieldOperation)
                CheckPoint()
                txtCalc.Text = txtCalc.Text + StaticOperation.Name
            Else
                'Add to a formula.......
                'Get the last operation
                FieldOperation = FormulaToAddTo.Operations.Item(FormulaToAddTo.Operations.Count - 1)
                ' This uses the same empty-operand test as the formula handler, so a static value
                ' fills a last operation that has only m or Condition set.
                If (Not FieldOperation.m Is Nothing Or Not FieldOperation.Condition Is Nothing) And FieldOperation.opStaticValue.ID = 0 And FieldOperation.Field.ActName Is Nothing And FieldOperation.myFormula.Formula.FormulaName Is Nothing And FieldOperation.myFormula.Statement.StatementName Is Nothing And FieldOperation.Number = Nothing And FieldOperation.Total.iFieldID = 0 And FieldOperation.Total.iFormulaID = 0 And FieldOperation.Text Is Nothing Then
                    'Put an operator into an existing # FILED TO BE ADDED
                    StaticOperation = New s3GBCode.StaticValue
                    StaticOperation.ID = myMum.myStaticTable.Rows(comboCalcStatic.SelectedIndex).Item("SYSREPORTSTATIC")
                    StaticOperation.Name = myMum.myStaticTable.Rows(comboCalcStatic.SelectedIndex).Item("sNAME")
                    FieldOperation.opStaticValue = StaticOperation
                    ' The write-back at the last index matters when Operation is a value type;
                    ' without it the new static value would be lost.
                    FormulaToAddTo.Operations.Item(FormulaToAddTo.Operations.Count - 1) = FieldOperation
                    CheckPoint()
                    txtCalc.Text = txtCalc.Text + StaticOperation.Name
                ElseIf FieldOperation.LBracket Or FieldOperation.RBracket Then
                    'Put a Bracket
                    NewOp = New frmReports2.Operation
                    ' After a bracket a separate operation carries the static value, built from
                    ' the same row as the other branches.
                    StaticOperation = New s3GBCode.StaticValue
                    StaticOperation.ID = myMum.myStaticTable.Rows(comboCalcStatic.SelectedIndex).Item("SYSREPORTSTATIC")
                    StaticOperation.Name = myMum.myStaticTable.Rows(comboCalcStatic.SelectedIndex).Item("sNAME")
                    NewOp.opStaticValue = StaticOperation
                    FormulaToAddTo.Operations.Add(NewOp)
                    CheckPoint()
                    txtCalc.Text = txtCalc.Text + StaticOperation.Name
                End If
            End If
        End If

        comboCalcStatic.EditValue = Nothing
    End Sub

    ''' <summary>
    ''' Adds a running total taken from arrReportTotals at the combo index. txtCalc shows it as
    ''' Type(name), where the name is FrField when the total is based on a field and FormulaName
    ''' otherwise.
    ''' </summary>
    Private Sub comboCalcTotal_Closed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles comboCalcTotal.Closed
        Dim FieldOperation As frmReports2.Operation
        Dim FormulaData As frmReports2.RunningTotal
        Dim BracketOperation As frmReports2.Operation
        Dim RTOp As frmReports2.Operation
        Dim FormulaToAddTo As frmReports2.Formula

        If Not comboCalcTotal.SelectedIndex < 0 Then
            If blnNewFormula Then
                FormulaToAddTo = newFormula
            Else
                If radiogroupFormula.SelectedIndex = 0 Then
                    FormulaToAddTo = myDocFormula.Formula
                Else
                    FormulaToAddTo = myDocFormula.Statement.Conditions(FormulaDetailIndex)
                End If
            End If
            If FormulaToAddTo.Operations.Count = 0 Then
                FieldOperation = New frmReports2.Operation
                ' The rTotal of the picked report total is copied whole into the operation,
                ' including both IDs and display names.
                FormulaData = myMum.arrReportTotals.Item(comboCalcTotal.SelectedIndex).rTotal
                FieldOperation.Total = FormulaData
                FormulaToAddTo.Operations.Add(FieldOperation)
                CheckPoint()
                ' A non-zero iFieldID chooses FrField. For example Type "Sum" with FrField
                ' "Amount" shows Sum(Amount); with iFieldID 0 the FormulaName appears in the
                ' brackets instead.
                If Not FormulaData.iFieldID = 0 Then
                    txtCalc.Text = txtCalc.Text & FormulaData.Type & "(" & FormulaData.FrField & ")"
                Else
                    txtCalc.Text = txtCalc.Text & FormulaData.Type & "(" & FormulaData.FormulaName & ")"
                End If
            Else
                RTOp = FormulaToAddTo.Operations.Item(FormulaToAddTo.Operations.Count - 1)
                ' The same empty-operand test is used here, so a total fills a last operation that
                ' has m or Condition set and no operand.
                If (Not RTOp.m Is Nothing Or Not RTOp.Condition Is Nothing) And RTOp.Field.ActName Is Nothing And RTOp.opStaticValue.ID = 0 And RTOp.myFormula.Formula.FormulaName Is Nothing And RTOp.myFormula.Statement.StatementName Is Nothing And RTOp.Number = Nothing And RTOp.Total.iFieldID = 0 And RTOp.Total.iFormulaID = 0 And RTOp.Text Is Nothing Then
                    FormulaData = myMum.arrReportTotals.Item(comboCalcTotal.SelectedIndex).rTotal
                    RTOp.Total = FormulaData
                    FormulaToAddTo.Operations.Item(FormulaToAddTo.Operations.Count - 1) = RTOp
                    CheckPoint()
                    If Not FormulaData.iFieldID = 0 Then
                        txtCalc.Text = txtCalc.Text & FormulaData.Type & "(" & FormulaData.FrField & ")"
                    Else
                        txtCalc.Text = txtCalc.Text & FormulaData.Type & "(" & FormulaData.FormulaName & ")"
                    End If
                ElseIf RTOp.LBracket Or RTOp.RBracket Then
                    'Put a Bracket
                    BracketOperation = New frmReports2.Operation
                    ' After a bracket the total goes into a new operation, and its display text is
                    ' read back from that operation.
                    BracketOperation.Total = myMum.arrReportTotals.Item(comboCalcTotal.SelectedIndex).rTotal
                    FormulaToAddTo.Operations.Add(BracketOperation)
                    CheckPoint()
                    If Not BracketOperation.Total.iFieldID = 0 Then
                        txtCalc.Text = txtCalc.Text & BracketOperation.Total.Type & "(" & BracketOperation.Total.FrField & ")"
                    Else
                        txtCalc.Text = txtCalc.Text & BracketOperation.Total.Type & "(" & BracketOperation.Total.FormulaName & ")"
                    End If
                End If
            End If
            ' Stores the result in myDocFormula by the radio choice, as the formula handler does,
            ' so a condition edited through FormulaToAddTo is stored at FormulaDetailIndex.
            If radiogroupFormula.SelectedIndex = 0 Then
                myDocFormula.Formula = FormulaToAddTo
            Else
                myDocFormula.Statement.Conditions(FormulaDetailIndex) = FormulaToAddTo
            End If
        End If

        comboCalcTotal.EditValue = Nothing
    End Sub

    ''' <summary>
    ''' The body is empty; the pick is handled in comboCalcTotal_Closed.
    ''' </summary>
    Private Sub comboCalcTotal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboCalcTotal.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Rebuilds the detail grid from myDocFormula. A non-Nothing StatementName means a statement,
    ''' with one If row per condition; otherwise a named plain formula gives one row. Both leave
    ''' radiogroupFormula set to match.
    ''' </summary>
    Public Sub DisplayConditions()
        Dim i As Integer
        Dim j As Integer
        Dim myRow As DataRow
        Dim myFormula As frmReports2.Formula
        Dim myOp As frmReports2.Operation
        Dim strDetail As String
        Dim myDocForum As frmReports2.DocFormula
        Dim myDocForum2 As frmReports2.DocFormula

        ' blnLoaded stays False while the rows and controls are filled and is set back to True at
        ' the end.
        blnLoaded = False
        myFormulaDetailTable.Rows.Clear()

        If Not myDocFormula.Statement.StatementName Is Nothing Then
            radiogroupFormula.SelectedIndex = 1
            With myDocFormula.Statement
                For i = 0 To .Conditions.Count - 1
                    ' An "Else" row goes between conditions but not before the first. Three
                    ' conditions give five rows: If, Else, If, Else, If.
                    If myFormulaDetailTable.Rows.Count > 0 Then
                        myRow = myFormulaDetailTable.NewRow
                        myRow.Item("Detail") = "Else"
                        myFormulaDetailTable.Rows.Add(myRow)
                    End If
                    myRow = myFormulaDetailTable.NewRow
                    myFormula = .Conditions(i)
                    strDetail = "If "
                    ' The condition text is the operation texts joined directly, with no
                    ' separators added here, between "If " and " Then ".
                    For j = 0 To myFormula.Operations.Count - 1
                        strDetail = strDetail & frmReports2.GetOperationText(myFormula.Operations.Item(j))
                    Next
                    strDetail = strDetail & " Then "

                    ' Each Then part that is set is appended in turn: field name, formula or
                    ' statement name, total, defined value and static name. If more than one is
                    ' set, they run together in that order.
                    If Not myFormula.sThen.ifField.Name Is Nothing Then
                        strDetail = strDetail & myFormula.sThen.ifField.Name
                    End If

                    If Not myFormula.sThen.ifFormula = 0 Then
                        j = 0
                        Dim blFound As Boolean = False
                        ' A linear search of arrFormulae by ID that stops at the first match. A
                        ' missing ID appends nothing, and the name used is StatementName when the
                        ' match is a statement, otherwise FormulaName.
                        Do While j < myMum.arrFormulae.Count And Not blFound
                            myDocForum = myMum.arrFormulae.Item(j)
                            If myDocForum.ID = myFormula.sThen.ifFormula Then
                                blFound = True
                                myDocForum = myMum.arrFormulae.Item(j)
                                If Not myDocForum.Statement.StatementName Is Nothing Then
                                    myDocForum2 = myMum.arrFormulae.Item(j)
                                    strDetail = strDetail & myDocForum2.Statement.StatementName
                                Else
                                    myDocForum2 = myMum.arrFormulae.Item(j)
                                    strDetail = strDetail & myDocForum2.Formula.FormulaName
                                End If
                            End If
                            j = j + 1
                        Loop
                    End If

                    ' A field-based total takes precedence. The formula-based name is shown only
                    ' when iFieldID is 0 and iFormulaID is not.
                    If Not myFormula.sThen.ifTotal.iFieldID = 0 Then
                        strDetail = strDetail & myFormula.sThen.ifTotal.Type & "(" & myFormula.sThen.ifTotal.FrField & ")"
                    ElseIf Not myFormula.sThen.ifTotal.iFormulaID = 0 Then
                        strDetail = strDetail & myFormula.sThen.ifTotal.Type & "(" & myFormula.sThen.ifTotal.FormulaName & ")"
                    End If

                    If Not myFormula.sThen.ifValue Is Nothing Then
                        strDetail = strDetail & myFormula.sThen.ifValue
                    End If

                    If Not myFormula.sThen.ifStatic.ID = 0 Then
                        strDetail = strDetail & myFormula.sThen.ifStatic.Name
                    End If

                    myRow.Item("Detail") = strDetail
                    myFormulaDetailTable.Rows.Add(myRow)
                Next

                ' The Else checks are separate Ifs, so a later match overwrites comboElseType.
                ' Indexes are 0 value, 1 field, 2 total, 3 visible formula, 4 static and 5 hidden
                ' formula. With both a value and a static set, the index ends at 4.
                If Not .sElse.ifField.ActName Is Nothing Then
                    comboElseType.SelectedIndex = 1
                    lookupElseField.EditValue = .sElse.ifField.Name
                End If


                If Not .sElse.ifFormula = 0 Then
                    comboElseType.SelectedIndex = 3
                    i = 0
                    Dim blFound As Boolean = False
                    Do While i < myMum.arrFormulae.Count And Not blFound
                        myDocForum = myMum.arrFormulae.Item(i)
                        If myDocForum.ID = .sElse.ifFormula Then
                            Dim myDocForum1 As frmReports2.DocFormula
                            myDocForum1 = myMum.arrFormulae.Item(i)
                            ' A visible formula is shown by name in comboElseValue, and a hidden
                            ' one in bttnEditFormula, with comboElseType at 3 or 5 to match.
                            If myDocForum1.Visible Then
                                comboElseType.SelectedIndex = 3
                                blFound = True
                                myDocForum = myMum.arrFormulae.Item(i)
                                If Not myDocForum.Statement.StatementName Is Nothing Then
                                    myDocForum2 = myMum.arrFormulae.Item(i)
                                    comboElseValue.EditValue = myDocForum2.Statement.StatementName
                                Else
                                    comboElseValue.EditValue = myDocForum.Formula.FormulaName
                                End If
                            Else
                                comboElseType.SelectedIndex = 5
                                blFound = True
                                myDocForum = myMum.arrFormulae.Item(i)
                                If Not myDocForum.Statement.StatementName Is Nothing Then
                                    myDocForum2 = myMum.arrFormulae.Item(i)
                                    bttnEditFormula.EditValue = myDocForum2.Statement.StatementName
                                Else
                                    bttnEditFormula.EditValue = myDocForum.Formula.FormulaName
                                End If
                            End If
                        End If
                        i = i + 1
                    Loop
                End If

                ' Both total checks set index 2. If both IDs are non-zero, the FormulaName text
                ' from the next check replaces the FrField text.
                If Not .sElse.ifTotal.iFieldID = 0 Then
                    comboElseType.SelectedIndex = 2
                    comboElseValue.EditValue = .sElse.ifTotal.Type & "(" & .sElse.ifTotal.FrField & ")"
                End If

                If Not .sElse.ifTotal.iFormulaID = 0 Then
                    comboElseType.SelectedIndex = 2
                    comboElseValue.EditValue = .sElse.ifTotal.Type & "(" & .sElse.ifTotal.FormulaName & ")"
                End If

                If Not .sElse.ifValue Is Nothing Then
                    comboElseType.SelectedIndex = 0
                    txtElseValue.Text = .sElse.ifValue
                End If

                If Not .sElse.ifStatic.ID = 0 Then
                    comboElseType.SelectedIndex = 4
                    comboElseValue.EditValue = .sElse.ifStatic.Name
                End If
            End With
        Else
            ' A plain formula gives a single row of its operation texts with no If or Then
            ' wording. If there is neither a statement name nor a formula name, the grid is left
            ' empty.
            If Not myDocFormula.Formula.FormulaName Is Nothing Then
                With myDocFormula.Formula
                    myRow = myFormulaDetailTable.NewRow
                    strDetail = ""
                    radiogroupFormula.SelectedIndex = 0
                    For j = 0 To .Operations.Count - 1
                        myOp = .Operations.Item(j)
                        strDetail = strDetail & frmReports2.GetOperationText(myOp)

                    Next
                    myRow.Item("Detail") = strDetail
                    myFormulaDetailTable.Rows.Add(myRow)
                End With
            End If
        End If
        blnLoaded = True
    End Sub

    ''' <summary>
    ''' Clears the value list and the text each time, then shows the one editor that matches the
    ''' caption. The Case labels must match the combo's captions exactly; any other caption leaves
    ''' the earlier visibility with an empty list.
    ''' </summary>
    Private Sub comboThenType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboThenType.SelectedIndexChanged
        comboThenValue.Properties.Items.Clear()
        txtThenValue.Text = ""
        Select Case comboThenType.Text
            Case "Defined Value"
                txtThenValue.Visible = True
                comboThenValue.Visible = False
                lookupThenField.Visible = False
                bttnEditCalcFormula.Visible = False
            Case "Field"
                txtThenValue.Visible = False
                comboThenValue.Visible = False
                lookupThenField.Visible = True
                bttnEditCalcFormula.Visible = False
            Case "Running Total"
                txtThenValue.Visible = False
                comboThenValue.Visible = True
                lookupThenField.Visible = False
                bttnEditCalcFormula.Visible = False
                ' Running totals reuse comboCalcTotal's items in the same order, so an index in
                ' comboThenValue matches an index in that combo.
                For iALoop = 0 To comboCalcTotal.Properties.Items.Count - 1
                    comboThenValue.Properties.Items.Add(comboCalcTotal.Properties.Items.Item(iALoop))
                Next
            Case "Existing Formula"
                txtThenValue.Visible = False
                comboThenValue.Visible = True
                lookupThenField.Visible = False
                bttnEditCalcFormula.Visible = False
                ' Existing formulae are copied from comboCalcFormulae's items, keeping that
                ' combo's order.
                For iALoop = 0 To comboCalcFormulae.Properties.Items.Count - 1
                    comboThenValue.Properties.Items.Add(comboCalcFormulae.Properties.Items.Item(iALoop))
                Next
            Case "Static Value"
                txtThenValue.Visible = False
                comboThenValue.Visible = True
                lookupThenField.Visible = False
                bttnEditCalcFormula.Visible = False
                ' Static names come from the sNAME column of myStaticTable, the same table
                ' comboCalcStatic reads, in row order.
                For iALoop = 0 To myMum.myStaticTable.Rows.Count - 1
                    comboThenValue.Properties.Items.Add(myMum.myStaticTable.Rows.Item(iALoop).Item("sNAME"))
                Next
            ' This caption shows only bttnEditCalcFormula; the list, text box and field lookup are
            ' all hidden.
            Case "Formula"
                txtThenValue.Visible = False
                comboThenValue.Visible = False
                lookupThenField.Visible = False
                bttnEditCalcFormula.Visible = True
        End Select
    End Sub

End Class
