' Calculator behaviour for the report formula form: button presses and field picks build a formula
' as a list of operations, while txtCalc shows the same input as text, and SolveStringBrackets
' evaluates a bracketed arithmetic string. Every editing handler picks its target the same way:
' newFormula when blnNewFormula is set, otherwise the document formula or, for the second radio
' choice, the condition selected in the grid. It then changes the last operation or appends one,
' and writes the formula back into the slot it was read from. An operator operation is an open
' slot that the next number, text or field fills in place. blnPoint is shared state:
' bttnPoint_Click sets it and shows a provisional ".0", the next digit consumes it, and CheckPoint
' withdraws it before other input is recorded.
Partial Public Class frmReportFormula
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Calculator"


    ''' <summary>
    ''' Evaluates nested brackets innermost first. Each "(" gets a Bracket record, and each matched
    ''' pair stores its inner text in sEq. Records are then solved from the end of the sorted list
    ''' towards the start, with every nested bracket replaced by its already computed Value before
    ''' the flat text goes to Solvestring. A string with no brackets goes straight to Solvestring.
    ''' The result is the Value of the first record, which holds the whole equation.
    ''' </summary>
    Function SolveStringBrackets(ByVal sEquation As String) As String
        Dim sRetVal As String = ""
        Dim myBrackets As New ArrayList

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        Dim ii As Boolean
        Dim Current As Double

        Dim myRecord As New frmReports2.Bracket
        Dim myNewRecord As frmReports2.Bracket
        Dim myChild As frmReports2.Bracket
        Dim myEnd As frmReports2.Bracket
        Dim found As Boolean

        ' i is a 1-based character position for Mid; j tracks the current nesting depth, which is
        ' stored as Level.
        i = 1 : j = 0 : k = 0 : l = 0
        Current = 0 : found = False
        ' Only the presence of a bracket matters here, so the scan stops at the first one.
        While i <= sEquation.Length And Not found
            If Mid(sEquation, i, 1) = "(" Or _
            Mid(sEquation, i, 1) = ")" Then
                found = True
            End If
            i += 1
        End While

        If found Then
            ' Wrapping gives the whole equation its own outer bracket at position 1 and Level 1,
            ' so the final pass can treat it like any other record. Example: "(2+3)*4" becomes
            ' "((2+3)*4)".
            sEquation = "(" & sEquation & ")"

            i = 1
            While i <= sEquation.Length
                If Mid(sEquation, i, 1) = "(" Then
                    j += 1
                    myNewRecord = New frmReports2.Bracket
                    myNewRecord.Position = i
                    myNewRecord.Level = j
                    myNewRecord.Length = 0
                    myNewRecord.Complete = False
                    myBrackets.Add(myNewRecord)
                    myRecord = myNewRecord
                End If
                ' Every still-open record grows by one character, including the ")" that closes
                ' it, so Length counts both brackets. In the example, the record at position 2
                ' reaches Length 5 at the ")" at position 6.
                For k = 0 To myBrackets.Count - 1
                    myChild = myBrackets.Item(k)
                    If Not myChild.Complete Then
                        myChild.Length += 1
                        ' Each changed record is written back into the list at its index.
                        myBrackets.Item(k) = myChild
                    End If
                Next
                myRecord.Length += 1


                If Mid(sEquation, i, 1) = ")" Then
                    j -= 1
                    ' The current record closes here when its span ends at this ")": 6 - 5 + 1 = 2
                    ' equals its Position. Level 1 is the added outer bracket; it is never marked
                    ' complete in this loop and gets its text after the loop instead.
                    If myRecord.Position = i - myRecord.Length + 1 And Not myRecord.Complete And Not myRecord.Level = 1 Then
                        For k = 0 To myBrackets.Count - 1
                            myChild = myBrackets.Item(k)
                            If myChild.Position = myRecord.Position Then
                                ' sEq is the text strictly between the two brackets: Mid(s, 3, 6 -
                                ' 2 - 1) gives "2+3".
                                myRecord.sEq = Mid(sEquation, myRecord.Position + 1, i - myRecord.Position - 1)
                                myRecord.Complete = True
                                myBrackets.Item(k) = myRecord
                            End If
                        Next
                    End If
                    ' After sorting, the last incomplete record in the list becomes current, so
                    ' the next ")" is matched against it. In the example that is the outer bracket
                    ' at position 1.
                    myBrackets.Sort()
                    ii = False
                    k = myBrackets.Count - 1
                    While Not ii And k >= 0
                        myChild = myBrackets.Item(k)
                        If Not myChild.Complete Then
                            myRecord = myChild
                            ii = True
                        End If
                        k -= 1
                    End While
                End If
                i += 1
            End While

            ' With balanced brackets the outer record is the only incomplete one left, so it is
            ' myRecord here. Its sEq is the original equation without the added brackets, and it
            ' is stored at index 0, which the final read relies on.
            myRecord.sEq = Mid(sEquation, 2, sEquation.Length - 2)
            myBrackets.Item(0) = myRecord
            myBrackets.Sort()
            ' Walking from the end of the sorted list is meant to solve inner records before the
            ' records that contain them, because the outer text refers to their Value.
            For i = myBrackets.Count - 1 To 0 Step -1
                myChild = myBrackets.Item(i)
                sRetVal = ""
                For k = 1 To myChild.sEq.Length
                    If Mid(myChild.sEq, k, 1) = "(" Then
                        For l = 0 To myBrackets.Count - 1
                            myEnd = myBrackets.Item(l)
                            ' Character k of sEq sits at Position + k in the wrapped equation,
                            ' because sEq starts just after its "(". In the example, k = 1 in
                            ' "(2+3)*4" matches the record at position 2.
                            If myEnd.Position = (myChild.Position + k) Then
                                sRetVal &= CType(myBrackets.Item(l), frmReports2.Bracket).Value.ToString
                                ' Skipping Length - 1 characters, plus the loop's own step, moves
                                ' past the whole nested bracket. Here k goes from 1 to 5, the next
                                ' pass reads "*" at 6, and the result is "<value>*4".
                                k = k + (CType(myBrackets.Item(l), frmReports2.Bracket).Length - 1)
                            End If
                        Next
                    Else
                        sRetVal &= Mid(myChild.sEq, k, 1)
                    End If
                Next

                myChild.Value = Solvestring(sRetVal)
                myBrackets.Item(i) = myChild
            Next
            myChild = myBrackets.Item(0)
            ' The outer record's Value is converted to the returned string.
            sRetVal = myChild.Value
        Else
            sRetVal = Solvestring(sEquation)

        End If
        Return sRetVal
    End Function


#End Region

    Private Sub bttnCancelFormula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCancelFormula.Click
    End Sub
    ''' <summary>
    ''' Halves the focused row handle and rounds down, so handles 4 and 5 both select condition 2 of
    ''' the statement.
    ''' </summary>
    Private Function FormulaDetailIndex() As Integer
        Return Math.Floor(gridviewFormulaDetail.FocusedRowHandle / 2)
    End Function
    ''' <summary>
    ''' Puts the text from bttnFormTxt into the formula. With no operations it becomes the first
    ''' one. After an operator-only operation it fills that slot, and after a bracket it is appended
    ''' as a new operation. After anything else it is ignored. The button text is cleared only when
    ''' a new operation is appended.
    ''' </summary>
    Private Sub AddFormulaTxt()
        If Not bttnFormTxt.Text Is Nothing Then
            Dim myFormula As frmReports2.Formula
            If Not blnNewFormula Then
                If radiogroupFormula.SelectedIndex = 0 Then
                    myFormula = myDocFormula.Formula
                Else
                    myFormula = myDocFormula.Statement.Conditions.Item(FormulaDetailIndex())
                End If
            Else
                myFormula = newFormula
            End If
            If myFormula.Operations.Count = 0 Then
                Dim myNewOp As New frmReports2.Operation
                myNewOp.Text = bttnFormTxt.Text
                myFormula.Operations.Add(myNewOp)
                CheckPoint()
                txtCalc.Text &= bttnFormTxt.Text
                bttnFormTxt.Text = Nothing
            Else
                Dim myOp As frmReports2.Operation = myFormula.Operations(myFormula.Operations.Count - 1)
                ' This is true only for an operation that holds an operator and nothing else yet,
                ' the slot left by bttnOp_Click.
                If Not myOp.m Is Nothing And myOp.Field.ActName Is Nothing And myOp.opStaticValue.ID = 0 And myOp.myFormula.Formula.FormulaName Is Nothing And myOp.myFormula.Statement.StatementName Is Nothing And myOp.Number = Nothing And myOp.Total.iFieldID = 0 And myOp.Total.iFormulaID = 0 And myOp.Text Is Nothing Then
                    myOp.Text = bttnFormTxt.Text
                    myFormula.Operations(myFormula.Operations.Count - 1) = myOp
                    CheckPoint()
                    txtCalc.Text &= bttnFormTxt.Text
                ElseIf myOp.LBracket = True Or myOp.RBracket = True Then
                    Dim myNewOp As New frmReports2.Operation
                    myNewOp.Text = bttnFormTxt.Text
                    myFormula.Operations.Add(myNewOp)
                    CheckPoint()
                    txtCalc.Text &= bttnFormTxt.Text
                    bttnFormTxt.Text = Nothing
                End If
            End If
            If Not blnNewFormula Then
                If radiogroupFormula.SelectedIndex = 0 Then myDocFormula.Formula = myFormula Else myDocFormula.Statement.Conditions.Item(FormulaDetailIndex()) = myFormula
            End If

        End If

    End Sub
    ''' <summary>
    ''' Digit buttons; sender.text is the digit. A digit starts a new number operation when the
    ''' formula is empty, after a field, static value, formula, statement or total, or after a
    ''' bracket. Otherwise it extends the number in the last operation, including one sitting in an
    ''' operator slot. After a condition or text operation that holds no number, the digit is
    ''' ignored.
    ''' </summary>
    Private Sub bttnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCalc0.Click, bttnCalc1.Click, bttnCalc2.Click, bttnCalc3.Click, bttnCalc4.Click, bttnCalc5.Click, bttnCalc6.Click, bttnCalc7.Click, bttnCalc8.Click, bttnCalc9.Click
        Dim myFormula As frmReports2.Formula

        If Not blnNewFormula Then
            If radiogroupFormula.SelectedIndex = 0 Then
                myFormula = myDocFormula.Formula
            Else
                myFormula = myDocFormula.Statement.Conditions.Item(FormulaDetailIndex())
            End If
        Else
            myFormula = newFormula
        End If
        If myFormula.Operations.Count = 0 Then
            Dim myNewOp As New frmReports2.Operation
            myNewOp.Number = sender.text
            myFormula.Operations.Add(myNewOp)
            CheckPoint()
            txtCalc.Text += sender.text
        Else
            Dim myOp As frmReports2.Operation = myFormula.Operations(myFormula.Operations.Count - 1)
            If myOp.Field.ActName Is Nothing And myOp.opStaticValue.ID = 0 And myOp.myFormula.Formula.FormulaName Is Nothing And myOp.myFormula.Statement.StatementName Is Nothing And myOp.Total.iFieldID = 0 And myOp.Total.iFormulaID = 0 Then
                If Not myOp.m Is Nothing Then
                    ' A pending point means the display ends in the provisional ".0". The last
                    ' character is replaced with the digit, and the point is written into Number.
                    ' Example: "12", then point, then 5 shows "12.0" and then "12.5", with Number
                    ' "12.5".
                    If blnPoint Then
                        Dim temp As String = myOp.Number.ToString + "." + sender.text
                        myOp.Number = temp
                        txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - 1) + sender.text.ToString
                        blnPoint = False
                    ElseIf InStr(myOp.Number, ".") > 0 Then
                        ' Digits after the point are appended as typed, so a zero among them stays.
                        myOp.Number = myOp.Number & sender.text
                        txtCalc.Text += sender.text
                    Else
                        ' Without a point, the number and the digit are combined through a Double
                        ' before being stored as text again.
                        Dim temp As Double = myOp.Number + sender.text
                        myOp.Number = temp.ToString
                        txtCalc.Text += sender.text
                    End If
                    myFormula.Operations(myFormula.Operations.Count - 1) = myOp
                    CheckPoint()
                Else
                    If Not myOp.Number = Nothing Then

                        If blnPoint Then
                            Dim temp As String = myOp.Number.ToString + "." + sender.text
                            myOp.Number = temp
                            txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - 1) + sender.text
                            blnPoint = False
                        ElseIf InStr(myOp.Number, ".") > 0 Then
                            myOp.Number = myOp.Number & sender.text
                            txtCalc.Text += sender.text
                        Else
                            Dim temp As Double = myOp.Number + sender.text
                            myOp.Number = temp.ToString
                            txtCalc.Text += sender.text
                        End If

                        myFormula.Operations(myFormula.Operations.Count - 1) = myOp
                        CheckPoint()
                    Else
                        If myOp.LBracket = True Or myOp.RBracket = True Then
                            Dim myNewOp As New frmReports2.Operation
                            myNewOp.Number = sender.text
                            myFormula.Operations.Add(myNewOp)
                            CheckPoint()
                            txtCalc.Text += sender.text
                        End If
                    End If
                End If
            Else
                Dim myNewOp As New frmReports2.Operation
                myNewOp.Number = sender.text
                myFormula.Operations.Add(myNewOp)
                CheckPoint()
                txtCalc.Text += sender.text
            End If
        End If
        If radiogroupFormula.SelectedIndex = 0 Then myDocFormula.Formula = myFormula Else myDocFormula.Statement.Conditions.Item(FormulaDetailIndex()) = myFormula

    End Sub

    ''' <summary>
    ''' Comparison and arithmetic buttons append a new operation holding the operator in m. Nothing
    ''' is added to an empty formula, so these buttons cannot start one. The next number, text or
    ''' field fills this operation rather than adding another.
    ''' </summary>
    Private Sub bttnOp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnEquals.Click, bttnLThan.Click, bttnGThan.Click, bttnNotEqual.Click, bttnGOrEqual.Click, bttnLOrEqual.Click, bttnCalcPlus.Click, bttnCalcMinus.Click, bttnCalcMult.Click, bttnCalcDivide.Click, bttnCalcPower.Click
        Dim myFormula As frmReports2.Formula

        If Not blnNewFormula Then
            If radiogroupFormula.SelectedIndex = 0 Then
                myFormula = myDocFormula.Formula
            Else
                myFormula = myDocFormula.Statement.Conditions.Item(FormulaDetailIndex())
            End If
        Else
            myFormula = newFormula
        End If
        If myFormula.Operations.Count > 0 Then
            Dim myOp As frmReports2.Operation = myFormula.Operations(myFormula.Operations.Count - 1)
            Dim myNewOp As New frmReports2.Operation
            myNewOp.m = sender.text
            myFormula.Operations.Add(myNewOp)
            CheckPoint()
            txtCalc.Text += sender.text
        End If
        If radiogroupFormula.SelectedIndex = 0 Then myDocFormula.Formula = myFormula Else myDocFormula.Statement.Conditions.Item(FormulaDetailIndex()) = myFormula

    End Sub

    Private Sub bttnFormTxt_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnFormTxt.ButtonClick

        AddFormulaTxt()
    End Sub

    ''' <summary>
    ''' And/Or add a condition operation with no check on what precedes it, even on an empty
    ''' formula.
    ''' </summary>
    Private Sub bttnIfCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnOr.Click, bttnAnd.Click
        Dim myFormula As frmReports2.Formula
        If Not blnNewFormula Then
            If radiogroupFormula.SelectedIndex = 0 Then
                myFormula = myDocFormula.Formula
            Else
                myFormula = myDocFormula.Statement.Conditions.Item(FormulaDetailIndex())
            End If
        Else
            myFormula = newFormula
        End If
        Dim myNewOp As New frmReports2.Operation
        myNewOp.Condition = sender.text
        myFormula.Operations.Add(myNewOp)
        CheckPoint()
        txtCalc.Text += sender.text

        If radiogroupFormula.SelectedIndex = 0 Then myDocFormula.Formula = myFormula Else myDocFormula.Statement.Conditions.Item(FormulaDetailIndex()) = myFormula

    End Sub

    ''' <summary>
    ''' Withdraws a pending decimal point that no digit followed. The last two display characters,
    ''' the ".0" added by bttnPoint_Click, are removed, and the last operation's Number, if it has
    ''' one, is passed through a Double. It acts on whichever operation is last at the moment of the
    ''' call. bttnBracket_Click calls it before adding its operation, while most other handlers call
    ''' it after.
    ''' </summary>
    Private Sub CheckPoint()
        Dim myFormula As frmReports2.Formula
        If Not blnNewFormula Then
            If radiogroupFormula.SelectedIndex = 0 Then
                myFormula = myDocFormula.Formula
            Else
                myFormula = myDocFormula.Statement.Conditions.Item(FormulaDetailIndex())
            End If
        Else
            myFormula = newFormula
        End If

        If blnPoint Then
            txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - 2)
            Dim myOp As frmReports2.Operation = myFormula.Operations(myFormula.Operations.Count - 1)
            If Not myOp.Number = Nothing Then
                Dim temp As Double = myOp.Number.ToString
                myOp.Number = temp.ToString
            End If
            blnPoint = False
        End If
    End Sub

    ''' <summary>
    ''' Starts a decimal only when the last operation holds a number without a point, and only one
    ''' at a time. The display gets a provisional ".0" and blnPoint is set, but Number itself stays
    ''' unchanged until a digit arrives.
    ''' </summary>
    Private Sub bttnPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCalcPoint.Click
        Dim myFormula As frmReports2.Formula

        If Not blnNewFormula Then
            If radiogroupFormula.SelectedIndex = 0 Then
                myFormula = myDocFormula.Formula
            Else
                myFormula = myDocFormula.Statement.Conditions.Item(FormulaDetailIndex())
            End If
        Else
            myFormula = newFormula
        End If

        If myFormula.Operations.Count > 0 And blnPoint = False Then
            Dim myOp As frmReports2.Operation = myFormula.Operations(myFormula.Operations.Count - 1)
            If Not myOp.Number = Nothing Then
                Dim FoundPoint As Boolean = False
                ' Scans the number's text for an existing point, so a second point is refused.
                For iALoop = 1 To myOp.Number.ToString.Length
                    If Mid(myOp.Number.ToString, iALoop, 1) = "." Then
                        FoundPoint = True
                    End If
                Next
                If Not FoundPoint Then
                    txtCalc.Text = txtCalc.Text + "." + "0"
                    blnPoint = True
                End If
            End If
        End If
        If radiogroupFormula.SelectedIndex = 0 Then myDocFormula.Formula = myFormula Else myDocFormula.Statement.Conditions.Item(FormulaDetailIndex()) = myFormula
    End Sub

    ''' <summary>
    ''' Appends a bracket operation: left for bttnCalcLBracket, right for any other sender. Brackets
    ''' are appended in any position, and they let the next digit, text or field start a new
    ''' operation.
    ''' </summary>
    Private Sub bttnBracket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCalcLBracket.Click
        Dim myFormula As frmReports2.Formula

        If Not blnNewFormula Then
            If radiogroupFormula.SelectedIndex = 0 Then
                myFormula = myDocFormula.Formula
            Else
                myFormula = myDocFormula.Statement.Conditions.Item(FormulaDetailIndex())
            End If
        Else
            myFormula = newFormula
        End If

        Dim myNewOp As New frmReports2.Operation
        If sender Is bttnCalcLBracket Then myNewOp.LBracket = True Else myNewOp.RBracket = True
        CheckPoint()
        myFormula.Operations.Add(myNewOp)
        txtCalc.Text += sender.text
        If radiogroupFormula.SelectedIndex = 0 Then myDocFormula.Formula = myFormula Else myDocFormula.Statement.Conditions.Item(FormulaDetailIndex()) = myFormula
    End Sub

    ''' <summary>
    ''' Adds the chosen field only when an item is selected and the popup closes by key, button or
    ''' normal close, so a cancelled popup adds nothing.
    ''' </summary>
    Private Sub lookupFormulaField_Closed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles lookupFormulaField.Closed
        If lookupFormulaField.ItemIndex >= 0 And _
        (e.CloseMode = DevExpress.XtraEditors.PopupCloseMode.CloseUpKey Or _
        e.CloseMode = DevExpress.XtraEditors.PopupCloseMode.ButtonClick Or _
        e.CloseMode = DevExpress.XtraEditors.PopupCloseMode.Normal) Then
            Dim myFormula As frmReports2.Formula
            If blnNewFormula Then
                myFormula = newFormula
            ElseIf radiogroupFormula.SelectedIndex = 0 Then
                myFormula = myDocFormula.Formula
            Else
                myFormula = myDocFormula.Statement.Conditions.Item(FormulaDetailIndex())
            End If

            If myFormula.Operations.Count = 0 Then
                Dim myNewOp As New frmReports2.Operation
                ' The display name comes from EditValue, but the actual field and table names are
                ' read from myMum.myFieldTable at the same ItemIndex. The lookup's list must
                ' therefore line up row for row with that table.
                myNewOp.Field = New frmReports2.Field With {.Name = lookupFormulaField.EditValue, _
                    .ActName = myMum.myFieldTable.Rows(lookupFormulaField.ItemIndex).Item("sACTFIELD"), _
                    .Table = myMum.myFieldTable.Rows(lookupFormulaField.ItemIndex).Item("sTABLE")}
                CheckPoint()
                myFormula.Operations.Add(myNewOp)
                txtCalc.Text += lookupFormulaField.EditValue
            Else
                Dim myOp As frmReports2.Operation = myFormula.Operations(myFormula.Operations.Count - 1)
                ' Unlike in AddFormulaTxt, the slot here may also hold a condition, so a field can
                ' follow And/Or directly. Otherwise the rules match: fill an otherwise empty
                ' operator or condition slot, append after a bracket, and ignore anything else.
                If (Not myOp.m Is Nothing Or Not myOp.Condition Is Nothing) And myOp.Field.ActName Is Nothing And myOp.opStaticValue.ID = 0 And myOp.myFormula.Formula.FormulaName Is Nothing And myOp.myFormula.Statement.StatementName Is Nothing And myOp.Number = Nothing And myOp.Total.iFieldID = 0 And myOp.Total.iFormulaID = 0 And myOp.Text Is Nothing Then
                    myOp.Field = New frmReports2.Field With {.Name = lookupFormulaField.EditValue, _
                        .ActName = myMum.myFieldTable.Rows(lookupFormulaField.ItemIndex).Item("sACTFIELD"), _
                        .Table = myMum.myFieldTable.Rows(lookupFormulaField.ItemIndex).Item("sTABLE")}

                    CheckPoint()
                    txtCalc.Text += lookupFormulaField.EditValue
                    myFormula.Operations(myFormula.Operations.Count - 1) = myOp
                ElseIf myOp.LBracket = True Or myOp.RBracket = True Then
                    Dim myNewOp As New frmReports2.Operation
                    myNewOp.Field = New frmReports2.Field With {.Name = lookupFormulaField.EditValue, _
                        .ActName = myMum.myFieldTable.Rows(lookupFormulaField.ItemIndex).Item("sACTFIELD"), _
                        .Table = myMum.myFieldTable.Rows(lookupFormulaField.ItemIndex).Item("sTABLE")}

                    myFormula.Operations.Add(myNewOp)
                    CheckPoint()
                    txtCalc.Text += lookupFormulaField.EditValue
                End If
            End If
            If radiogroupFormula.SelectedIndex = 0 Then myDocFormula.Formula = myFormula Else myDocFormula.Statement.Conditions.Item(FormulaDetailIndex()) = myFormula

        End If
    End Sub

    Private Sub lookupFormulaField_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lookupFormulaField.EditValueChanged


    End Sub
End Class
