' Handles the calculator's back and clear buttons while a report formula is being built. Back
' finds the formula under edit: the new formula, the document's formula, or the selected statement
' condition. It trims the first set part of that formula's last operation off the end of txtCalc
' by that part's text length, and drops the operation once it has no parts left. Clear empties the
' display and the operations of newFormula and, when an existing formula is being edited, of the
' chosen document formula or condition. Both handlers pick their target from blnNewFormula,
' radiogroupFormula and FormulaDetailIndex, so the display and the stored operations change
' together.
Imports DevExpress.XtraEditors

Partial Public Class frmReportFormula
    Inherits DevExpress.XtraEditors.XtraForm

    ' ==========================================================================================================
    ' CODE MODULE: frmReportFormula - Handles report formula creation and modal
    ' ==========================================================================================================

#Region " -Global Variable Declarations- "

#End Region

#Region " -Back Buttons Click Code- "

    Private Sub bttnCalcBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCalcBack.Click
        Dim myFormula As frmReports2.Formula
        Dim bSuccess As Boolean
        Dim myOperation As frmReports2.Operation

        ' The target is chosen the same way as in the clear handler. A new formula uses
        ' newFormula. Otherwise, radio index 0 selects the document formula and any other index
        ' selects the statement condition at FormulaDetailIndex.
        If blnNewFormula Then
            myFormula = newFormula
        Else
            If radiogroupFormula.SelectedIndex = 0 Then
                myFormula = myDocFormula.Formula
            Else
                myFormula = myDocFormula.Statement.Conditions(FormulaDetailIndex)
            End If
        End If

        ' With no operations the handler does nothing, so pressing back on an empty formula leaves
        ' the text as it is.
        If myFormula.Operations.Count > 0 Then
            ' Only the last operation is edited, and the final step writes myOperation back into
            ' that same slot of the list.
            myOperation = myFormula.Operations(myFormula.Operations.Count - 1)
            'Check to see if its a Static Value or Condition and then the field in that order, then update the textbox text accordingly
            bSuccess = False
            ' bSuccess turns the checks below into a priority chain. The first set part is trimmed
            ' and cleared, and every later check is skipped, so one press removes one part. The
            ' trim cuts as many characters from the end as the part's text has. For example, with
            ' Number 125 and text "A+125", Mid(text, 1, 5 - 3) leaves "A+".
            If Not myOperation.Number = Nothing Then
                bSuccess = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOperation.Number.ToString.Length)
                myOperation.Number = Nothing
            End If
            If Not myOperation.Condition = Nothing And bSuccess = False Then
                bSuccess = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOperation.Condition.ToString.Length)
                myOperation.Condition = Nothing
            End If
            If Not myOperation.Field.Name = Nothing And bSuccess = False Then
                bSuccess = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOperation.Field.Name.Length)
                myOperation.Field = Nothing
            End If
            If Not myOperation.myFormula.Formula.FormulaName Is Nothing And bSuccess = False Then
                bSuccess = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOperation.myFormula.Formula.FormulaName.ToString.Length)
                myOperation.myFormula = Nothing
            End If
            If Not myOperation.myFormula.Statement.StatementName Is Nothing And bSuccess = False Then
                bSuccess = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOperation.myFormula.Statement.StatementName.ToString.Length)
                myOperation.myFormula = Nothing
            End If
            If Not myOperation.opStaticValue.ID = 0 And bSuccess = False Then
                bSuccess = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOperation.opStaticValue.Name.Length)
                myOperation.opStaticValue = Nothing
            End If
            If Not myOperation.Condition = Nothing And bSuccess = False Then
                bSuccess = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOperation.Condition.ToString.Length)
                myOperation.Condition = Nothing
            End If
            If Not myOperation.Number = Nothing And bSuccess = False Then
                bSuccess = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOperation.Number.ToString.Length)
                myOperation.Number = Nothing
            End If
            If Not myOperation.m = Nothing And bSuccess = False Then
                bSuccess = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOperation.m.ToString.Length)
                myOperation.m = Nothing
            End If
            ' Brackets are always one character, so exactly one character is cut. A right bracket
            ' is removed before a left one.
            If myOperation.RBracket = True And bSuccess = False Then
                bSuccess = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - 1)
                myOperation.RBracket = False
            End If
            If myOperation.LBracket = True And bSuccess = False Then
                bSuccess = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - 1)
                myOperation.LBracket = False
            End If
            ' A total is matched by either its field or its formula name. The field length is used
            ' when both are set.
            If (Not myOperation.Total.FrField Is Nothing Or Not myOperation.Total.FormulaName Is Nothing) And bSuccess = False Then
                bSuccess = True
                If Not myOperation.Total.FrField Is Nothing Then
                    ' The cut covers the total's type, its field or formula name, and two further
                    ' characters. For example, a type of length 3 and a field of length 5 remove
                    ' 10 characters.
                    txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - 2 - myOperation.Total.FrField.Length - myOperation.Total.Type.Length)
                Else
                    txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - 2 - myOperation.Total.FormulaName.Length - myOperation.Total.Type.Length)
                End If
                myOperation.Total = Nothing
            End If
            If Not myOperation.Text Is Nothing And bSuccess = False Then
                bSuccess = True
                txtCalc.Text = Mid(txtCalc.Text, 1, txtCalc.Text.Length - myOperation.Text.Length)
                myOperation.Text = Nothing
            End If

            ' The operation is removed from the list only when every part is empty. Otherwise it
            ' is stored back at the last index, keeping the parts that remain for later presses.
            If myOperation.Condition = Nothing And myOperation.Field.ActName = Nothing And myOperation.myFormula.Statement.StatementName = Nothing And myOperation.myFormula.Formula.FormulaName = Nothing And myOperation.LBracket = Nothing And myOperation.Number = Nothing And myOperation.m = Nothing And myOperation.RBracket = Nothing And myOperation.Text = Nothing And myOperation.Total.iFieldID = 0 And myOperation.Total.iFormulaID = 0 And myOperation.opStaticValue.ID = 0 Then
                'If nothing left then rembove operation
                myFormula.Operations.RemoveAt(myFormula.Operations.Count - 1)
            Else
                myFormula.Operations.Item(myFormula.Operations.Count - 1) = myOperation
            End If


        End If

    End Sub

#End Region

#Region " -Clear Buttons Click- "
    ''' <summary>
    ''' The display, newFormula and the operations of the formula being edited are reset here.
    ''' </summary>
    Private Sub bttnCalcClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnCalcClear.Click
        ' newFormula is always cleared, even when an existing formula is being edited. sText is
        ' reset along with the operations.
        txtCalc.Text = ""
        newFormula.Operations.Clear()
        newFormula.sText = ""
        ' When editing an existing formula, the operations of the document formula or condition
        ' chosen as in the back handler are cleared as well.
        If Not blnNewFormula Then
            If radiogroupFormula.SelectedIndex = 0 Then
                myDocFormula.Formula.Operations.Clear()
            Else
                myDocFormula.Statement.Conditions(FormulaDetailIndex).Operations.Clear()
            End If
        End If
    End Sub
#End Region

End Class
