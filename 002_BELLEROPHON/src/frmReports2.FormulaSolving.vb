' Evaluates formula text and builds formulas from calculator-style button presses on frmReports2.
' SolveStringBrackets evaluates each bracketed group from the innermost outward, pasting each
' result into its parent's text, and hands flat text to Solvestring. Solvestring applies operators
' strictly from left to right. The click handlers append Operation entries to
' newFormula.Operations and echo each key in txtCalc, calling CheckPoint after every change. An
' Operation can carry an operator in m together with one operand, so digits and text typed after
' an operator are attached to that same entry.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.XtraLayout

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

#Region " Formula Master Subs and Functions "
    ''' <summary>
    ''' Returns the text unchanged when it has no +, -, /, * or ^; otherwise it evaluates strictly
    ''' from left to right with no precedence. Example: "2+3*4" first gives 2+3=5, then 5*4, and
    ''' returns "20", not 14.
    ''' </summary>
    Public Function Solvestring(ByVal sEquation As String) As String
        Dim iIndex As Integer
        Dim mVal As String
        Dim blnError As Boolean

        iIndex = 1
        mVal = ""
        blnError = False
        ' Looks only for an operator; the loop stops at the first one found.
        Do While blnError = False And iIndex <= sEquation.Length
            If Mid(sEquation, iIndex, 1) = "+" Or Mid(sEquation, iIndex, 1) = "-" _
            Or Mid(sEquation, iIndex, 1) = "/" _
            Or Mid(sEquation, iIndex, 1) = "*" Or Mid(sEquation, iIndex, 1) = "^" Then
                blnError = True
            End If
            iIndex = iIndex + 1
        Loop

        If blnError = True Then
            Dim sMathStart, sMathEnd As String
            sMathEnd = ""
            sMathStart = ""

            Dim iStartIndex As Double
            iIndex = 1
            iStartIndex = 1

            ' iStartIndex holds the position of the last operator seen. The operand to its right
            ' is applied to the running total mVal when the next operator or the last character is
            ' reached.
            Do While iIndex <= sEquation.Length
                If Mid(sEquation, iIndex, 1) = "+" Or Mid(sEquation, iIndex, 1) = "-" Or Mid(sEquation, iIndex, 1) = "/" _
                Or Mid(sEquation, iIndex, 1) = "*" Or Mid(sEquation, iIndex, 1) = "^" Then
                    ' An empty mVal compares equal to Nothing, so the first operator stores
                    ' everything before it as the left operand. A leading sign gives an empty
                    ' string here, and the next operator takes the signed text: "-5+3" yields mVal
                    ' "-5" and then -2.
                    If mVal = Nothing Then
                        mVal = Mid(sEquation, iStartIndex, iIndex - iStartIndex)
                    Else
                        ' The text strictly between the previous operator and this one. Two
                        ' operators in a row give an empty operand, so the step below is skipped.
                        sMathEnd = Mid(sEquation, iStartIndex + 1, iIndex - iStartIndex - 1)
                    End If

                    If Not sMathEnd = Nothing Then
                        Try
                            ' The operator applied is the earlier one at iStartIndex, not the one
                            ' just found.
                            Select Case Mid(sEquation, iStartIndex, 1)
                                Case "+"
                                    Dim tempD As Decimal
                                    tempD = CDec(mVal) + CDec(sMathEnd)
                                    mVal = tempD.ToString
                                Case "-"
                                    Dim tempD As Decimal
                                    tempD = CDec(mVal) - CDec(sMathEnd)
                                    mVal = tempD.ToString
                                Case "/"
                                    Dim tempD As Decimal
                                    tempD = CDec(mVal) / CDec(sMathEnd)
                                    mVal = tempD.ToString
                                Case "*"
                                    Dim tempD As Decimal
                                    tempD = CDec(mVal) * CDec(sMathEnd)
                                    mVal = tempD.ToString
                                Case "^"
                                    ' VB's ^ always yields a Double, so only this case computes
                                    ' outside Decimal.
                                    Dim tempD As Double
                                    tempD = CDec(mVal) ^ CDec(sMathEnd)
                                    mVal = tempD.ToString
                            End Select

                        Catch ex As Exception
                            ' Reached when CDec or Decimal arithmetic throws, for example on
                            ' non-numeric text, overflow or a zero divisor. The late-bound string
                            ' operators then decide the result: + joins the two strings as text,
                            ' and the others convert both sides to Double. A zero divisor
                            ' therefore gives a Double infinity here instead of an exception. An
                            ' exception raised inside this block leaves the function.
                            Select Case Mid(sEquation, iStartIndex, 1)
                                Case "+"
                                    mVal = mVal + sMathEnd
                                Case "-"
                                    mVal = mVal - sMathEnd
                                Case "/"
                                    mVal = mVal / sMathEnd
                                Case "*"
                                    mVal = mVal * sMathEnd
                                Case "^"
                                    mVal = mVal ^ sMathEnd
                            End Select
                        End Try
                        ' Cleared so that the next operand is read fresh from the text.
                        sMathEnd = Nothing
                    End If
                    ' Reached only when the last character is not an operator. A trailing operator
                    ' is never applied, so "5+" returns "5".
                    iStartIndex = iIndex
                ElseIf iIndex = sEquation.Length Then
                    ' Takes the final operand from after the last operator to the end of the
                    ' string and applies that operator.
                    If sMathEnd = Nothing And iStartIndex + 1 <= sEquation.Length Then
                        sMathEnd = Mid(sEquation, iStartIndex + 1, iIndex - iStartIndex)
                    End If

                    Try
                        Select Case Mid(sEquation, iStartIndex, 1)
                            Case "+"
                                Dim tempD As Decimal
                                tempD = CDec(mVal) + CDec(sMathEnd)
                                mVal = tempD.ToString
                            Case "-"
                                Dim tempD As Decimal
                                tempD = CDec(mVal) - CDec(sMathEnd)
                                mVal = tempD.ToString
                            Case "/"
                                Dim tempD As Decimal
                                tempD = CDec(mVal) / CDec(sMathEnd)
                                mVal = tempD.ToString
                            Case "*"
                                Dim tempD As Decimal
                                tempD = CDec(mVal) * CDec(sMathEnd)
                                mVal = tempD.ToString
                            Case "^"
                                Dim tempD As Double
                                tempD = CDec(mVal) ^ CDec(sMathEnd)
                                mVal = tempD.ToString
                        End Select
                    Catch ex As Exception
                        Select Case Mid(sEquation, iStartIndex, 1)
                            Case "+"
                                mVal = mVal + sMathEnd
                            Case "-"
                                mVal = mVal - sMathEnd
                            Case "/"
                                mVal = mVal / sMathEnd
                            Case "*"
                                mVal = mVal * sMathEnd
                            Case "^"
                                mVal = mVal ^ sMathEnd
                        End Select
                    End Try
                End If
                iIndex = iIndex + 1
            Loop
        Else
            ' Plain text such as a single number is passed back as it is.
            mVal = sEquation
        End If
        Return mVal
    End Function

    ''' <summary>
    ''' Returns Solvestring's result directly when the text has no brackets. Otherwise it wraps the
    ''' whole text in one extra pair of brackets and records one Bracket per "(". It then evaluates
    ''' every group from the last list entry down to index 0, using Solvestring on each.
    ''' </summary>
    Public Function SolveStringBrackets(ByVal sEquation As String) As String
        Dim iIndex, iIndex2, x As Integer
        Dim BracketArr As ArrayList
        Dim LBr As Bracket
        Dim ABr As Bracket
        Dim blnError As Boolean

        Dim mTot As String = ""
        BracketArr = New ArrayList

        iIndex = 1
        iIndex2 = 0
        x = 0
        Dim dAns As Double = 0
        Dim nestLevel As Integer = 0
        blnError = False

        Do While iIndex <= sEquation.Length And blnError = False
            If Mid(sEquation, iIndex, 1) = "(" Or Mid(sEquation, iIndex, 1) = ")" Then
                blnError = True
            End If
            iIndex = iIndex + 1
        Loop

        If blnError = True Then
            ' The wrapper becomes the level-1 bracket at position 1. Its value is the final answer
            ' read from index 0 below.
            sEquation = "(" & sEquation & ")"
            iIndex = 1
            Do While iIndex <= sEquation.Length
                If Mid(sEquation, iIndex, 1) = "(" Then
                    nestLevel = nestLevel + 1
                    ' Position is the 1-based index of "(" in the wrapped text. Level is the
                    ' nesting depth, counting the wrapper as 1.
                    Dim newbracket As New Bracket
                    newbracket.Position = iIndex
                    newbracket.Level = nestLevel
                    newbracket.Length = 0
                    newbracket.Complete = False
                    BracketArr.Add(newbracket)
                    LBr = newbracket
                End If

                ' Every bracket not yet closed grows by one character. Length thus ends up
                ' covering the span from "(" through its ")" inclusive. Each changed copy is
                ' written back into the list.
                For iIndex2 = 0 To BracketArr.Count - 1
                    ABr = BracketArr(iIndex2)
                    If ABr.Complete = False Then
                        ABr.Length = ABr.Length + 1
                        BracketArr(iIndex2) = ABr
                    End If
                Next

                ' LBr is kept apart from its list entry and is counted here, so it can be compared
                ' with the current index below.
                LBr.Length = LBr.Length + 1

                If Mid(sEquation, iIndex, 1) = ")" Then
                    nestLevel = nestLevel - 1
                    ' The bracket being tracked is closed by this ")" when its span ends exactly
                    ' here. Example: for "((1+2)*3)", the inner bracket at 2 has Length 5 at index
                    ' 6, so 6-5+1=2. The level-1 wrapper is never completed here.
                    If LBr.Position = iIndex - LBr.Length + 1 And LBr.Complete = False And LBr.Level <> 1 Then
                        For iIndex2 = 0 To BracketArr.Count - 1
                            Dim temp As Bracket
                            temp = BracketArr(iIndex2)
                            If temp.Position = LBr.Position Then
                                LBr.sEq = Mid(sEquation, LBr.Position + 1, iIndex - LBr.Position - 1)
                                LBr.Complete = True
                                BracketArr(iIndex2) = LBr
                            End If
                        Next
                    End If
                    ' After sorting, the last incomplete entry in list order becomes LBr, the
                    ' bracket that the next ")" is expected to close.
                    BracketArr.Sort()
                    Dim bNotFound As Boolean = False
                    iIndex2 = BracketArr.Count - 1
                    Do While bNotFound = False And iIndex2 >= 0
                        Dim lTemp As Bracket
                        lTemp = BracketArr(iIndex2)
                        If lTemp.Complete = False Then
                            LBr = lTemp
                            bNotFound = True
                        End If
                        iIndex2 = iIndex2 - 1
                    Loop
                End If
                iIndex = iIndex + 1
            Loop

            ' Gives the wrapper the full original text and stores it at index 0, which assumes the
            ' wrapper sorts first.
            LBr.sEq = Mid(sEquation, 2, sEquation.Length - 2)
            BracketArr(0) = LBr
            BracketArr.Sort()

            ' Walking from the end down to 0 relies on the sort placing each enclosing bracket
            ' before the brackets it contains. That way the inner Values are already stored when
            ' the parent is built.
            For iIndex = BracketArr.Count - 1 To 0 Step -1
                Dim temp As Bracket
                temp = BracketArr.Item(iIndex)
                Dim strToEvaluate As String = ""
                For i As Integer = 1 To temp.sEq.Length
                    If Mid(temp.sEq, i, 1) = "(" Then
                        For x = 0 To BracketArr.Count - 1
                            Dim tempBr As Bracket = BracketArr.Item(x)
                            ' Character i of sEq sits at Position+i in the wrapped text, so this
                            ' finds the nested bracket that opens there.
                            If tempBr.Position = temp.Position + i Then
                                strToEvaluate = strToEvaluate & CType(BracketArr.Item(x), Bracket).Value.ToString
                                ' Skips to the nested ")" so that the loop's increment moves past
                                ' it. In "(1+2)*3", i goes from 1 to 5 and the next character read
                                ' is "*".
                                i = i + (CType(BracketArr.Item(x), Bracket).Length - 1)
                            End If
                        Next
                    Else
                        strToEvaluate = strToEvaluate & Mid(temp.sEq, i, 1)
                    End If
                Next

                ' The result is written back so that later (outer) groups can read it as a Value.
                temp.Value = Solvestring(strToEvaluate)
                BracketArr.Item(iIndex) = temp
            Next

            Dim FinalBr As Bracket
            FinalBr = BracketArr.Item(0)
            mTot = FinalBr.Value
        Else
            ' No brackets at all, so the text is evaluated flat.
            mTot = Solvestring(sEquation)
        End If
        Return mTot
    End Function

    ''' <summary>
    ''' Discards the formula being edited. It clears txtCalc and arrTempFormulae, makes the
    ''' else/then and edit controls read-only, swaps the save/cancel panel back to edit/new, and
    ''' re-enables both grids and the tabs.
    ''' </summary>
    Private Sub bttnCancelFormula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCancelFormula.Click
        Me.txtCalc.Text = Nothing
        pnlFormulaNew.Enabled = True
        arrTempFormulae.Clear()
        Me.DisplayConditions()
        comboElseType.Properties.ReadOnly = True
        comboElseValue.Properties.ReadOnly = True
        txtElseValue.Properties.ReadOnly = True
        comboElseValue.Properties.ReadOnly = True
        lookupElseField.Properties.ReadOnly = True
        comboThenType.SelectedIndex = 0
        bttnEditFormula.Properties.ReadOnly = True
        bttnAddConditon.Enabled = False
        bttnRemoveCondition.Enabled = False
        ' The conditions panel is shown for any choice except the first.
        If radiogroupFormula.SelectedIndex = 0 Then
            pnlConditions.Visible = False
        Else
            pnlConditions.Visible = True
        End If
        pnlSaveCancel.Visible = False
        pnlEditNew.Visible = True
        gridFormulaDetail.Enabled = True
        gridviewFormulaDetail.OptionsBehavior.Editable = False
        gridFormulae.Enabled = True
        bttnEditCalcFormula.Text = ""
        bttnFormTxt.Text = ""
        Me.DisableTabsForFormula(False)
    End Sub

    Private Function FormulaDetailIndex() As Integer
        ' Two consecutive grid row handles map to one index: handles 4 and 5 both give 2.
        FormulaDetailIndex = Math.Floor(gridviewFormulaDetail.FocusedRowHandle / 2)
    End Function

    Private Sub AddFormulaTxt()
        ' Text is accepted in three cases: as the first operation, attached to a trailing operator
        ' that has no operand yet, or as a new operation after a bracket. After a number, field or
        ' other operand the text is ignored.
        If Not Me.bttnFormTxt.Text Is Nothing Then
            If newFormula.Operations.Count = 0 Then
                Dim newOperation As Operation
                newOperation = New Operation
                newOperation.Text = Me.bttnFormTxt.Text
                newFormula.Operations.Add(newOperation)
                CheckPoint()
                Me.txtCalc.Text = Me.txtCalc.Text & Me.bttnFormTxt.Text
                Me.bttnFormTxt.EditValue = Nothing
            Else
                Dim temp As Operation
                temp = newFormula.Operations(newFormula.Operations.Count - 1)
                ' True only for an entry that holds an operator and nothing else. The text becomes
                ' that operator's operand instead of a separate entry.
                If Not temp.m Is Nothing And temp.Field.ActName Is Nothing _
                   And temp.myFormula.Formula.FormulaName Is Nothing And temp.myFormula.Statement.StatementName Is Nothing _
                    And temp.Number = Nothing And temp.Total.iFieldID = Nothing And temp.Total.iFormulaID = Nothing _
                    And temp.Text Is Nothing Then
                    temp.Text = Me.bttnFormTxt.Text
                    newFormula.Operations(newFormula.Operations.Count - 1) = temp
                    CheckPoint()
                    Me.txtCalc.Text = Me.txtCalc.Text & Me.bttnFormTxt.Text
                    Me.bttnFormTxt.EditValue = Nothing
                ElseIf temp.LBracket Or temp.RBracket Then
                    Dim newOperation As Operation
                    newOperation = New Operation
                    newOperation.Text = Me.bttnFormTxt.Text
                    newFormula.Operations.Add(newOperation)
                    CheckPoint()
                    Me.txtCalc.Text = Me.txtCalc.Text & Me.bttnFormTxt.Text
                    Me.bttnFormTxt.EditValue = Nothing
                End If
            End If
        End If
    End Sub

#End Region

    Private Sub bttnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCalc6.Click, bttnCalc7.Click, bttnCalc5.Click, _
                                                                                                   bttnCalc4.Click, bttnCalc3.Click, bttnCalc2.Click, _
                                                                                                   bttnCalc1.Click, bttnCalc9.Click, bttnCalc8.Click, _
                                                                                                   bttnCalc0.Click

        ' Handles digit keys 0 to 9. The button's text is the digit, read late-bound from sender.
        If newFormula.Operations.Count = 0 Then
            Dim newOperation As Operation
            newOperation = New Operation
            newOperation.Number = sender.text
            newFormula.Operations.Add(newOperation)
            CheckPoint()
            Me.txtCalc.Text = Me.txtCalc.Text + sender.text
        Else
            Dim temp As Operation
            temp = newFormula.Operations(newFormula.Operations.Count - 1)
            ' Only an entry without a field, formula, statement, total or static value can take
            ' more digits. Otherwise the Else below starts a new operation holding the digit.
            If temp.Field.ActName Is Nothing And temp.myFormula.Formula.FormulaName Is Nothing _
            And temp.myFormula.Statement.StatementName Is Nothing And temp.Total.iFieldID = Nothing _
            And temp.Total.iFormulaID = Nothing And temp.opStaticValue.ID = Nothing Then
                If Not temp.m Is Nothing Then
                    ' blnPoint is a pending decimal point. The digit is joined after ".", and the
                    ' last character shown in txtCalc is replaced by the digit rather than
                    ' appended to. The flag is then cleared.
                    If blnPoint = True Then
                        temp.Number = temp.Number.ToString + "." + sender.text

                        Me.txtCalc.Text = Mid(Me.txtCalc.Text, 1, Me.txtCalc.Text.Length - 1) & sender.text.ToString
                        blnPoint = False
                    Else
                        Dim dbl As Double
                        ' A number that already has its point takes the digit as text, so a
                        ' trailing zero such as the one in "1.20" stays.
                        If InStr(temp.Number, ".") > 0 Then
                            temp.Number = temp.Number + sender.text
                        Else
                            ' Without a point, the digits are joined and passed through a Double,
                            ' so a leading zero drops: "0" followed by "7" stores "7".
                            dbl = temp.Number + sender.text
                            temp.Number = dbl.ToString
                        End If
                        Me.txtCalc.Text = Me.txtCalc.Text + sender.text
                    End If
                    newFormula.Operations(newFormula.Operations.Count - 1) = temp
                    CheckPoint()

                ElseIf temp.Number <> Nothing Then

                    ' Same digit handling for an entry that has a number but no operator, which is
                    ' the case for the first operand of a formula.
                    If blnPoint = True Then
                        temp.Number = temp.Number.ToString + "." + sender.text
                        Me.txtCalc.Text = Mid(Me.txtCalc.Text, 1, Me.txtCalc.Text.Length - 1) + sender.text
                        blnPoint = False
                    Else
                        Dim dbl As Double
                        If InStr(temp.Number, ".") > 0 Then
                            temp.Number = temp.Number + sender.text
                        Else
                            dbl = temp.Number + sender.text
                            temp.Number = dbl.ToString
                        End If
                        Me.txtCalc.Text = Me.txtCalc.Text + sender.text
                    End If
                    newFormula.Operations(newFormula.Operations.Count - 1) = temp
                    CheckPoint()
                ElseIf temp.LBracket Or temp.RBracket Then
                    ' A digit after a bracket opens a new operand entry.
                    Dim newOperation As Operation
                    newOperation = New Operation
                    newOperation.Number = sender.text
                    newFormula.Operations.Add(newOperation)
                    CheckPoint()
                    Me.txtCalc.Text = Me.txtCalc.Text + sender.text
                End If
            Else
                ' The last entry holds a non-numeric operand, so the digit starts a new operation.
                Dim newOperation As Operation
                newOperation = New Operation
                newOperation.Number = sender.text
                newFormula.Operations.Add(newOperation)
                CheckPoint()
                Me.txtCalc.Text = Me.txtCalc.Text + sender.text
            End If
        End If
    End Sub

    Private Sub bttnOp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
   bttnCalcMinus.Click, bttnCalcPlus.Click, bttnCalcDivide.Click, bttnEquals.Click, _
   bttnGThan.Click, bttnLThan.Click, bttnGOrEqual.Click, bttnLOrEqual.Click, bttnNotEqual.Click, bttnCalcMult.Click, _
   bttnCalcPower.Click
        ' An operator key does nothing until at least one operation exists. Otherwise every press
        ' adds a new entry, even straight after another operator.
        If newFormula.Operations.Count > 0 Then
            Dim temp As Operation
            temp = newFormula.Operations(newFormula.Operations.Count - 1)
            Dim newOperation As Operation
            newOperation = New Operation
            ' m holds the button's text, which can also be a comparison such as those on the
            ' greater-than or not-equal keys.
            newOperation.m = sender.text
            newFormula.Operations.Add(newOperation)
            CheckPoint()
            Me.txtCalc.Text = Me.txtCalc.Text + sender.text
        End If
    End Sub

End Class
