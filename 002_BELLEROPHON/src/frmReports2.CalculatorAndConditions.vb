' Drives the report form's formula calculator and its formula viewer. Buttons and drop-downs add
' tokens to newFormula.Operations as Operation entries: And/Or conditions, brackets, fields,
' formulas and running totals. Each token's readable text is also appended to txtCalc, so the list
' and the text must grow in step. A field, formula or total fills in the last operation when that
' operation is a bare operator or condition; it starts a new operation when the list is empty or
' ends in a bracket. A decimal point is shown as ".0" and blnPoint is set, and CheckPoint trims
' the ".0" away before the next token's text goes on. When the focused row of gridviewFormulae
' changes, DisplayConditions writes the stored formula or case statement into myFormulaDetailTable
' and the Else controls.
Option Explicit On 

Imports System.Data.SqlClient
Imports ADODB
Imports Microsoft.VisualBasic
Imports BELLEROPHON.Calendar
Imports BELLEROPHON.MainMenu
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraCharts.Services
Imports DevExpress.Utils
Imports DevExpress.Utils.Filtering
Imports DevExpress.Utils.Registry
Imports DevExpress.XtraLayout
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraTreeList.Views
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Selection
Imports DevExpress.XtraGrid.Blending
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts.Designer
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.XtraScheduler.Native
Imports DevExpress.XtraReports
Imports DevExpress.XtraPrinting.Export
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraReports.Native
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.Design
Imports DevExpress.XtraReports.Parameters


Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shared by the And and Or buttons. The button caption becomes both the stored Condition and
    ''' the displayed text, so pressing And stores "And" and appends "And".
    ''' </summary>
    Private Sub bttnIfCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAnd.Click, bttnOr.Click
        'Add the type of condition AND/OR to the case statement
        Dim myOperation As New Operation
        ' sender is typed Object, so .text is resolved late, at run time, against the button that
        ' raised the event.
        myOperation.Condition = sender.text
        newFormula.Operations.Add(myOperation)

        ' Runs before the caption is appended, so any ".0" it trims comes off the end of the
        ' existing text rather than off the caption.
        CheckPoint()

        ' Tokens are joined with no separator; spacing in the display comes only from the captions
        ' themselves.
        txtCalc.Text = txtCalc.Text + sender.text
    End Sub

    ''' <summary>
    ''' Clears a decimal point left pending by bttnPoint_Click. It drops the ".0" placeholder at the
    ''' end of txtCalc.Text and, when that Number holds a ".", its last two characters, then resets
    ''' blnPoint so this runs at most once per point. Because it trims from the end of the text, it
    ''' must be called before the next token's text is appended.
    ''' </summary>
    Private Sub CheckPoint()
        'Check if there is an x.y and change it to x.0 (So that VB doesn't complain)
        If blnPoint = True Then
            ' Mid is 1-based and takes Length - 2 characters, which drops the two trailing
            ' characters. For example, "Price*12.0" becomes "Price*12".
            txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - 2)

            ' Reads the most recently added operation, whichever token type it is.
            Dim myop As Operation = newFormula.Operations(newFormula.Operations.Count - 1)
            If myop.Number <> Nothing AndAlso myop.Number.ToString.Contains(".") Then
                Dim n As Double
                ' Cuts the last two characters of the Number text and lets VB convert the rest to
                ' Double. For example, "12.0" becomes "12", which gives 12 and is stored back as
                ' "12". A remainder that is not numeric makes the conversion throw.
                n = Mid(myop.Number.ToString, 1, myop.Number.ToString.Length - 2)
                myop.Number = n.ToString
            End If
            blnPoint = False
        End If

    End Sub

    ''' <summary>
    ''' Only the display gets the point here; the Number of the last operation is left as it is.
    ''' </summary>
    Private Sub bttnPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCalcPoint.Click
        'Add a decimal point to the number!!
        If newFormula.Operations.Count > 0 And blnPoint = False Then
            Dim myop As Operation = newFormula.Operations(newFormula.Operations.Count - 1)
            ' The point applies only when the last operation holds a Number; after a field,
            ' formula, bracket or condition the press does nothing.
            If myop.Number <> Nothing Then

                'Check if its already a decimal....
                Dim blnhas As Boolean = False

                ' Mid is 1-based, so the scan runs from 1 to Length. For "12.5" it finds "." at
                ' position 3 and no point is added.
                For iAloop = 1 To myop.Number.ToString.Length

                    If Mid(myop.Number.ToString, iAloop, 1) = "." Then
                        blnhas = True
                    End If

                Next

                If blnhas = False Then
                    ' ".0" is appended as a placeholder, so "12" reads "12.0" until the next token
                    ' makes CheckPoint remove it.
                    txtCalc.Text = txtCalc.Text + ".0"

                    blnPoint = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler for both bracket buttons. Each bracket becomes its own operation with only its
    ''' bracket flag set.
    ''' </summary>
    Private Sub bttnBracket_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnCalcLBracket.Click, bttnCalcRBracket.Click
        'Add brackets to the case statement we go..

        Dim myOperation As New Operation
        ' Compares references to tell the buttons apart. Any sender other than the left-bracket
        ' button is treated as a right bracket.
        If sender Is bttnCalcLBracket Then
            myOperation.LBracket = True
        Else
            myOperation.RBracket = True
        End If

        ' Called before Add, so CheckPoint inspects the operation in front of the bracket, not the
        ' bracket itself.
        CheckPoint()

        newFormula.Operations.Add(myOperation)

        txtCalc.Text = txtCalc.Text + sender.text
    End Sub

    ''' <summary>
    ''' Adds the chosen field as an operand. The caption goes to txtCalc, and the real column name
    ''' and table from myFieldTable go into the Field.
    ''' </summary>
    Private Sub lookupFormulaField_Closed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles lookupFormulaField.Closed
        'Add a field to the formula...
        If lookupFormulaField.ItemIndex >= 0 And (e.CloseMode = PopupCloseMode.CloseUpKey Or e.CloseMode = PopupCloseMode.ButtonClick Or e.CloseMode = PopupCloseMode.Normal) Then

            ' An empty formula can only begin with an operand, so the field starts a new
            ' operation.
            If newFormula.Operations.Count = 0 Then
                'Add a nice field operation with the selected field
                Dim myOperation As New Operation
                Dim myField As New Field

                myField.Name = lookupFormulaField.EditValue
                ' Reads the row of myFieldTable at the lookup's ItemIndex. The table's row order
                ' must therefore match the lookup's item order, or the wrong column is stored.
                myField.ActName = myFieldTable.Rows.Item(lookupFormulaField.ItemIndex).Item("sACTFIELD")
                myField.Table = myFieldTable.Rows.Item(lookupFormulaField.ItemIndex).Item("sTABLE")

                myOperation.Field = myField

                CheckPoint()

                newFormula.Operations.Add(myOperation)

                txtCalc.Text = txtCalc.Text + lookupFormulaField.EditValue
            Else

                'Attach the field to the last condition or operator..
                Dim myop As Operation = newFormula.Operations.Item(newFormula.Operations.Count - 1)
                ' True only when the last operation carries an operator (m) or a Condition and no
                ' operand of any kind yet. If the last operation already has an operand and is not
                ' a bracket, neither branch runs and the selection is silently ignored.
                If (Not myop.m Is Nothing Or Not myop.Condition Is Nothing) And myop.Field.ActName Is Nothing And myop.myFormula.Formula.FormulaName Is Nothing And _
                    myop.myFormula.Statement.StatementName Is Nothing And myop.Number = Nothing And myop.Total.iFieldID = 0 And myop.Total.iFormulaID = 0 And _
                    myop.Text Is Nothing Then
                    'The last operation is just an operator - give it the field!!

                    'Add a nice field operation with the selected field
                    Dim myField As New Field

                    myField.Name = lookupFormulaField.EditValue
                    myField.ActName = myFieldTable.Rows.Item(lookupFormulaField.ItemIndex).Item("sACTFIELD")
                    myField.Table = myFieldTable.Rows.Item(lookupFormulaField.ItemIndex).Item("sTABLE")
                    ' The field is placed on the operator's own operation, so "*" followed by
                    ' Price is stored as one operation holding both.
                    myop.Field = myField

                    CheckPoint()

                    txtCalc.Text = txtCalc.Text + lookupFormulaField.EditValue
                    ' Stores the changed operation back at the last index, so the list holds the
                    ' version with the field attached.
                    newFormula.Operations.Item(newFormula.Operations.Count - 1) = myop

                ElseIf myop.RBracket = True Or myop.LBracket = True Then

                    ' After a bracket there is no operator to fill, so the field gets an operation
                    ' of its own.
                    Dim myOperation As New Operation
                    Dim myField As New Field

                    myField.Name = lookupFormulaField.EditValue
                    myField.ActName = myFieldTable.Rows.Item(lookupFormulaField.ItemIndex).Item("sACTFIELD")
                    myField.Table = myFieldTable.Rows.Item(lookupFormulaField.ItemIndex).Item("sTABLE")
                    myOperation.Field = myField

                    newFormula.Operations.Add(myOperation)


                    CheckPoint()

                    txtCalc.Text = txtCalc.Text + lookupFormulaField.EditValue
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same placement rules as the field lookup, but for saved formulas. Unlike the field lookup it
    ''' does not check how the popup closed, so any close with a selection adds the formula.
    ''' </summary>
    Private Sub comboCalcFormulae_Closed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles comboCalcFormulae.Closed

        If comboCalcFormulae.SelectedIndex >= 0 Then

            If newFormula.Operations.Count = 0 Then
                'Add a nice formula operation with the selected formula
                Dim myOperation As New Operation
                ' arrFormulaeView is indexed by the combo's SelectedIndex, so the list order must
                ' match the combo's item order.
                myOperation.myFormula = CType(arrFormulaeView.Item(comboCalcFormulae.SelectedIndex), DocFormula)

                CheckPoint()

                newFormula.Operations.Add(myOperation)

                txtCalc.Text = txtCalc.Text + comboCalcFormulae.Text
            Else
                'Attach the formula to the last condition or operator..
                Dim myop As Operation = newFormula.Operations.Item(newFormula.Operations.Count - 1)
                ' The same bare-operator test as the field path, with opStaticValue.ID also
                ' required to be empty.
                If (Not myop.m Is Nothing Or Not myop.Condition Is Nothing) And myop.Field.ActName Is Nothing And myop.opStaticValue.ID = Nothing And myop.myFormula.Formula.FormulaName Is Nothing And _
                    myop.myFormula.Statement.StatementName Is Nothing And myop.Number = Nothing And myop.Total.iFieldID = 0 And myop.Total.iFormulaID = 0 And _
                    myop.Text Is Nothing Then
                    'The last operation is just an operator - give it the formula!!

                    myop.myFormula = CType(arrFormulaeView.Item(comboCalcFormulae.SelectedIndex), DocFormula)

                    CheckPoint()
                    txtCalc.Text = txtCalc.Text + comboCalcFormulae.Text

                    ' Writes the updated copy back so the list keeps the attached formula.
                    newFormula.Operations.Item(newFormula.Operations.Count - 1) = myop
                ElseIf myop.RBracket = True Or myop.LBracket = True Then
                    Dim myOperation As New Operation
                    myOperation.myFormula = CType(arrFormulaeView.Item(comboCalcFormulae.SelectedIndex), DocFormula)
                    newFormula.Operations.Add(myOperation)

                    CheckPoint()

                    txtCalc.Text = txtCalc.Text + comboCalcFormulae.SelectedItem
                End If

            End If

        End If
        ' Clears the combo after each pick, so it shows blank and the same formula can be chosen
        ' again.
        comboCalcFormulae.EditValue = Nothing
    End Sub

    ''' <summary>
    ''' Intentionally empty; the work is done when the popup closes.
    ''' </summary>
    Private Sub comboCalcFormulae_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboCalcFormulae.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Moves the caret to the end after every change, so appended tokens stay in view.
    ''' </summary>
    Private Sub txtCalc_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalc.EditValueChanged
        If txtCalc.EditValue Is Nothing = False Then
            'Select the end of it all
            txtCalc.SelectionLength = 0
            ' Setting SelectionStart to the text length puts the caret after the last character.
            txtCalc.SelectionStart = txtCalc.EditValue.ToString.Length
        End If
    End Sub

    ''' <summary>
    ''' Adds a report running total as an operand, following the same empty, operator and bracket
    ''' rules as fields and formulas.
    ''' </summary>
    Private Sub comboCalcTotal_Closed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles comboCalcTotal.Closed

        If comboCalcTotal.SelectedIndex >= 0 Then

            If newFormula.Operations.Count = 0 Then
                'Add a nice total operation with the selected total
                Dim myOperation As New Operation
                Dim myTotal As RunningTotal
                ' rTotal comes from the ReportTotal at the combo's SelectedIndex, so
                ' arrReportTotals must match the combo's item order.
                myTotal = CType(arrReportTotals.Item(comboCalcTotal.SelectedIndex), ReportTotal).rTotal

                myOperation.Total = myTotal

                newFormula.Operations.Add(myOperation)

                CheckPoint()

                ' A total is over a field when iFieldID is non-zero and over a formula otherwise.
                ' For example, Type "Sum" with FrField "Amount" displays as "Sum(Amount)".
                If myTotal.iFieldID <> 0 Then
                    txtCalc.Text = txtCalc.Text + myTotal.Type + "(" + myTotal.FrField + ")"
                Else
                    txtCalc.Text = txtCalc.Text + myTotal.Type + "(" + myTotal.FormulaName + ")"
                End If
            Else

                'Attach the total to the last condition or operator..
                Dim myop As Operation = newFormula.Operations.Item(newFormula.Operations.Count - 1)
                If (Not myop.m Is Nothing Or Not myop.Condition Is Nothing) And myop.Field.ActName Is Nothing And myop.opStaticValue.ID = Nothing And myop.myFormula.Formula.FormulaName Is Nothing And _
                    myop.myFormula.Statement.StatementName Is Nothing And myop.Number = Nothing And myop.Total.iFieldID = 0 And myop.Total.iFormulaID = 0 And _
                    myop.Text Is Nothing Then
                    'The last operation is just an operator - give it the total!!

                    Dim myTotal As RunningTotal
                    myTotal = CType(arrReportTotals.Item(comboCalcTotal.SelectedIndex), ReportTotal).rTotal


                    ' Attaches the total to the bare operator's operation instead of adding a new
                    ' entry.
                    myop.Total = myTotal

                    ' Stores the updated copy back at the last index.
                    newFormula.Operations.Item(newFormula.Operations.Count - 1) = myop

                    CheckPoint()

                    If myTotal.iFieldID <> 0 Then
                        txtCalc.Text = txtCalc.Text + myTotal.Type + "(" + myTotal.FrField + ")"
                    Else
                        txtCalc.Text = txtCalc.Text + myTotal.Type + "(" + myTotal.FormulaName + ")"
                    End If
                ElseIf myop.RBracket = True Or myop.LBracket = True Then
                    Dim myOperation As New Operation

                    ' After a bracket the total becomes a new operation of its own.
                    myOperation.Total = CType(arrReportTotals.Item(comboCalcTotal.SelectedIndex), ReportTotal).rTotal
                    newFormula.Operations.Add(myOperation)

                    CheckPoint()

                    If myOperation.Total.iFieldID <> 0 Then
                        txtCalc.Text = txtCalc.Text + myOperation.Total.Type + "(" + myOperation.Total.FrField + ")"
                    Else
                        txtCalc.Text = txtCalc.Text + myOperation.Total.Type + "(" + myOperation.Total.FormulaName + ")"
                    End If

                End If
            End If

        End If
        ' Clears the combo so the next pick starts from blank.
        comboCalcTotal.EditValue = Nothing

    End Sub

    ''' <summary>
    ''' Intentionally empty; totals are handled on Closed.
    ''' </summary>
    Private Sub comboCalcTotal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboCalcTotal.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Rebuilds myFormulaDetailTable for the formula focused in gridviewFormulae and sets up the
    ''' Else controls when that formula is a case statement.
    ''' </summary>
    Private Sub DisplayConditions()
        Dim iAloop As Integer = 0
        Dim iBloop As Integer = 0

        Try
            ' With no focused data row nothing happens, and the table keeps whatever it held
            ' before.
            If gridviewFormulae.FocusedRowHandle >= 0 Then
                ' Cleared first so rows from the previously shown formula do not pile up.
                myFormulaDetailTable.Rows.Clear()

                Dim myform As DocFormula
                ' Uses the grid row handle directly as an index into arrFormulaeView, which
                ' assumes the grid rows are in list order.
                myform = Me.arrFormulaeView.Item(gridviewFormulae.FocusedRowHandle)

                ' A named Statement marks a case statement; otherwise the plain Formula is shown.
                If Not myform.Statement.StatementName Is Nothing Then
                    'Its a case statement.....

                    'Formulae to test
                    Dim mystat As IfStatement
                    mystat = myform.Statement

                    For iAloop = 0 To mystat.Conditions.Count - 1

                        ' An "Else" row goes before every condition except the first. Two
                        ' conditions therefore give the rows "If ...", "Else", "If ...".
                        If myFormulaDetailTable.Rows.Count > 0 Then
                            Dim newrow As DataRow
                            newrow = myFormulaDetailTable.NewRow
                            newrow.Item("Detail") = "Else"
                            myFormulaDetailTable.Rows.Add(newrow)
                        End If

                        Dim myRow As DataRow
                        myRow = myFormulaDetailTable.NewRow

                        Dim myoldform As Formula = mystat.Conditions.Item(iAloop)
                        Dim mytext As String
                        mytext = "If "

                        'Loop through the operations...

                        For iBloop = 0 To myoldform.Operations.Count - 1
                            Dim myop As Operation = myoldform.Operations.Item(iBloop)
                            ' GetOperationText supplies the text for each condition's operations.
                            mytext &= GetOperationText(myop)
                        Next

                        mytext &= " Then "

                        ' Each kind of Then target that is set is appended in turn: field,
                        ' formula, static value, total, literal value. If several are set, their
                        ' texts run together.
                        If Not myoldform.sThen.ifField.Name Is Nothing Then
                            mytext &= myoldform.sThen.ifField.Name
                        End If

                        ' ifFormula holds a formula ID. The loop searches arrFormulae in order and
                        ' stops at the first match; if none matches, nothing is added.
                        If Not myoldform.sThen.ifFormula = 0 Then
                            iBloop = 0
                            Dim blnFound As Boolean = False
                            While iBloop < arrFormulae.Count And blnFound = False
                                Dim bloopform As DocFormula = arrFormulae.Item(iBloop)
                                If bloopform.ID = myoldform.sThen.ifFormula Then
                                    Dim bloopform2 As DocFormula = arrFormulae.Item(iBloop)
                                    blnFound = True

                                    Dim formu As DocFormula = arrFormulae.Item(iBloop)
                                    ' A statement's name takes precedence over the formula name
                                    ' when the target is a case statement.
                                    If Not formu.Statement.StatementName Is Nothing Then
                                        mytext &= formu.Statement.StatementName
                                    Else
                                        mytext &= formu.Formula.FormulaName
                                    End If
                                End If

                                iBloop = iBloop + 1
                            End While
                        End If

                        If Not myoldform.sThen.ifStatic.ID = 0 Then
                            mytext &= myoldform.sThen.ifStatic.Name
                        End If

                        If Not myoldform.sThen.ifTotal.iFieldID = 0 Then
                            mytext &= myoldform.sThen.ifTotal.Type + "(" + myoldform.sThen.ifTotal.FrField & ")"
                        ElseIf Not myoldform.sThen.ifTotal.iFormulaID = 0 Then
                            mytext &= myoldform.sThen.ifTotal.Type + "(" + myoldform.sThen.ifTotal.FormulaName & ")"
                        End If

                        If Not myoldform.sThen.ifValue Is Nothing Then
                            mytext &= myoldform.sThen.ifValue
                        End If

                        myRow.Item("Detail") = mytext

                        myFormulaDetailTable.Rows.Add(myRow)
                    Next

                    ' comboElseType indexes as set in this method: 0 literal value, 1 field, 2
                    ' total, 3 visible formula, 4 static value, 5 hidden formula.
                    If Not mystat.sElse.ifField.ActName Is Nothing Then
                        comboElseType.SelectedIndex = 1
                        lookupElseField.EditValue = mystat.sElse.ifField.Name
                    End If

                    If Not mystat.sElse.ifFormula = 0 Then
                        iAloop = 0
                        Dim blnFound As Boolean = False
                        While iAloop < arrFormulae.Count And blnFound = False
                            Dim myformula2 As DocFormula = arrFormulae.Item(iAloop)
                            If myformula2.ID = mystat.sElse.ifFormula Then

                                'Display it in the formulae or statement
                                Dim myformula3 As DocFormula = arrFormulae(iAloop)

                                ' Visible formulas are shown by name in comboElseValue; hidden
                                ' ones are shown through bttnEditFormula instead.
                                If myformula3.Visible Then
                                    'Display the normal formula combo box

                                    comboElseType.SelectedIndex = 3
                                    blnFound = True

                                    Dim formu As DocFormula = arrFormulae(iAloop)
                                    If Not formu.Statement.StatementName Is Nothing Then
                                        comboElseValue.EditValue = CType(arrFormulae(iAloop), DocFormula).Statement.StatementName
                                    Else

                                        comboElseValue.EditValue = CType(arrFormulae(iAloop), DocFormula).Formula.FormulaName

                                    End If
                                Else
                                    comboElseType.SelectedIndex = 5
                                    blnFound = True
                                    'Display it in the formulae or statement
                                    Dim formu As DocFormula = arrFormulae(iAloop)
                                    If Not formu.Statement.StatementName Is Nothing Then
                                        bttnEditFormula.EditValue = CType(arrFormulae(iAloop), DocFormula).Statement.StatementName

                                    Else

                                        bttnEditFormula.EditValue = CType(arrFormulae(iAloop), DocFormula).Formula.FormulaName

                                    End If
                                End If


                            End If

                            iAloop = iAloop + 1
                        End While
                    End If

                    ' These checks run in sequence, so if more than one Else target is set, the
                    ' last matching one decides comboElseType. A static value therefore overrides
                    ' all the others.
                    If Not mystat.sElse.ifTotal.iFieldID = 0 Then
                        comboElseType.SelectedIndex = 2
                        comboElseValue.EditValue = mystat.sElse.ifTotal.Type + "(" + mystat.sElse.ifTotal.FrField & ")"
                    End If

                    If Not mystat.sElse.ifTotal.iFormulaID = 0 Then
                        comboElseType.SelectedIndex = 2
                        comboElseValue.EditValue = mystat.sElse.ifTotal.Type + "(" + mystat.sElse.ifTotal.FormulaName & ")"
                    End If

                    If Not mystat.sElse.ifValue Is Nothing Then
                        comboElseType.SelectedIndex = 0
                        txtElseValue.Text = mystat.sElse.ifValue
                    End If

                    If Not mystat.sElse.ifStatic.ID = 0 Then
                        comboElseType.SelectedIndex = 4
                        comboElseValue.EditValue = mystat.sElse.ifStatic.Name
                    End If

                Else
                    'Not a case statement
                    'Formulae to test
                    Dim mystat As Formula
                    ' A plain formula is shown as a single row with no If/Then wrapping.
                    mystat = myform.Formula

                    Dim myRow As DataRow
                    myRow = myFormulaDetailTable.NewRow
                    Dim mytext As String = ""

                    For iBloop = 0 To mystat.Operations.Count - 1
                        Dim myop As Operation = mystat.Operations.Item(iBloop)
                        ' A bracket operation displays only its bracket character.
                        If myop.LBracket Then
                            mytext &= "("
                        ElseIf myop.RBracket Then
                            mytext &= ")"
                        Else

                            ' Every part that is set is appended in order (condition, operator,
                            ' field, formula, statement, number, static, text, total) with no
                            ' separators. For example, [Field Price] followed by [m "*", Number
                            ' "2"] shows as "Price*2".
                            If Not myop.Condition Is Nothing Then
                                mytext &= myop.Condition
                            End If

                            If Not myop.m Is Nothing Then
                                mytext &= myop.m
                            End If

                            If Not myop.Field.Name Is Nothing Then
                                mytext &= myop.Field.Name
                            End If

                            If Not myop.myFormula.Formula.FormulaName Is Nothing Then
                                mytext &= myop.myFormula.Formula.FormulaName
                            End If

                            If Not myop.myFormula.Statement.StatementName Is Nothing Then
                                mytext &= myop.myFormula.Statement.StatementName
                            End If

                            If Not myop.Number Is Nothing Then
                                mytext &= myop.Number.ToString
                            End If

                            If Not myop.opStaticValue.ID = Nothing Then
                                mytext &= myop.opStaticValue.Name
                            End If

                            If Not myop.Text Is Nothing Then
                                mytext &= myop.Text
                            End If

                            If Not myop.Total.iFieldID = 0 Then
                                mytext &= myop.Total.Type + "(" + myop.Total.FrField & ")"
                            ElseIf Not myop.Total.iFormulaID = 0 Then
                                mytext &= myop.Total.Type + "(" + myop.Total.FormulaName & ")"
                            End If
                        End If

                    Next

                    myRow.Item("Detail") = mytext
                    myFormulaDetailTable.Rows.Add(myRow)
                End If

            End If
        Catch ex As Exception
            ' Any failure while building the rows is reported in a message box; rows added before
            ' the error stay in the table.
            s3GBCode.cMsgBoxOK("OK", "There was an error displaying the formula.", "Error", False, False)
        End Try


    End Sub

    ''' <summary>
    ''' Shows the newly focused formula. The Type column picks the radio choice and whether the
    ''' conditions panel is visible.
    ''' </summary>
    Private Sub gridviewFormulae_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewFormulae.FocusedRowChanged
        Dim i As Integer = 0
        If gridviewFormulae.FocusedRowHandle >= 0 Then
            ' "Calculated" rows select choice 0 and hide the conditions panel; every other type
            ' selects choice 1 and shows it. Both paths then rebuild the detail rows.
            If gridviewFormulae.GetDataRow(e.FocusedRowHandle).Item("Type") = "Calculated" Then

                radiogroupFormula.SelectedIndex = 0

                pnlConditions.Visible = False

                DisplayConditions()

            Else

                radiogroupFormula.SelectedIndex = 1
                pnlConditions.Visible = True
                DisplayConditions()
            End If
        End If
    End Sub


End Class
