Partial Public Class frmReportFormula
	Inherits DevExpress.XtraEditors.XtraForm

	Private Sub bttnSaveFormula_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnSaveFormula.Click
		' 1. Check this formula is allowed by the system
		' 2. If Not an If Statement then new formula will be passed through otherwise the formula will be taken from newStatement
		'    NOTE if this is a new formula the formula will have already been added to the array of formulas so we can test if we are initial adding it.
		' 3. The document formula will then be added to the array if not a new formula if new then it will already be there :)
		' 4. And that's it Hopefully!

		Dim blnValidFormula As Boolean = True
		If blnIf = False Then
			blnValidFormula = CheckFormula(newFormula)
		Else
			For i As Integer = 0 To newStatement.Conditions.Count - 1
				Dim tempFormula As frmReports2.Formula = CType(newStatement.Conditions(i), frmReports2.Formula)
				If CheckFormula(tempFormula) = False Then
					blnValidFormula = False
				End If
				newStatement.Conditions(i) = tempFormula
			Next
		End If

		If blnValidFormula = False Then
			cMsgBoxOK("OK", "The formula is not valid.", "Error", False, False)
			' The Save button gives the dialog OK by itself; None withholds it, so the caller does
			' not take this formula.
			Me.DialogResult = DialogResult.None
			Exit Sub
		End If

		' Now Need to check for adding one to another formula

		If blnIf = False Then
			' Keeps the typed calculation, then rebuilds the display name from the stored
			' document formula.
			newFormula.sText = txtCalc.Text
			myDocFormula.Formula = newFormula
			myDocFormula.Formula.FormulaName = My.Forms.frmReports2.GetDocFormulaText(myDocFormula, False, False, arrTempFormulae)
		Else
			' 1. Is this new add an Other formula to this one.
			' 2. Need to take this statement and save what it needs into the myDocFormula
			' 3. myDocFormula is added to the ArrayList after the string is created
			' NOTE need to make sure that the formula is not removed before it is added!
			' Statement will always be 'actual' if it is created in this way!
			' We do not need to show all options if the formula/Else statement is new then we just process/store the formula not all outcomes!


			Dim newElse As New frmReports2.ifThen
			Dim thisStatement As frmReports2.IfStatement = newStatement
			For i As Integer = 0 To thisStatement.Conditions.Count - 1
				Dim tempFormula As frmReports2.Formula = CType(thisStatement.Conditions(i), frmReports2.Formula)
				' Need to check if already in the array
				If tempFormula.blnFormulaThenMod = True Then
					If tempFormula.blnFormulaThenMod = True And tempFormula.sThen.ifFormula <> 0 Then
						Dim j As Integer = 0
						' RemoveAt shifts later items down, so j only advances when nothing
						' was removed. This drops the old Then formula (matched by ID) and
						' every formula nested under it (matched by topFormula).
						Do While j < arrTempFormulae.Count
							Dim tDocFormula As frmReports2.DocFormula = CType(arrTempFormulae(j), frmReports2.DocFormula)
							If tDocFormula.topFormula = tempFormula.sThen.ifFormula Or tDocFormula.ID = tempFormula.sThen.ifFormula Then
								arrTempFormulae.RemoveAt(j)
							Else
								j = j + 1
							End If
						Loop
					End If
				End If
			Next
			' These cases must match the combo item text exactly. Any other text leaves
			' newElse as created.
			Select Case comboElseType.Text
				Case "Defined Value"
					newElse.ifValue = txtElseValue.Text
					newElse.ifFormula = 0

				Case "Running Total"
					' SelectedIndex indexes arrReportTotals directly, so the combo list must
					' be in the same order. An index of -1 throws here.
					Dim newTotal As frmReports2.ReportTotal = CType(myMum.arrReportTotals(comboElseValue.SelectedIndex), frmReports2.ReportTotal)
					newElse.ifTotal = newTotal.rTotal
					newElse.ifFormula = 0

				Case "Field"
					Dim newField As New frmReports2.Field()
					newField.ActName = CType(myMum.myFieldTable.Rows(lookupElseField.ItemIndex)("sACTFIELD"), String)
					newField.Name = CType(myMum.myFieldTable.Rows(lookupElseField.ItemIndex)("sFRFIELD"), String)
					newField.Table = CType(myMum.myFieldTable.Rows(lookupElseField.ItemIndex)("sTABLE"), String)
					newElse.ifField = newField

					Dim blnFieldAdded As Boolean = False
					Dim j As Integer = 0
					' A field is registered once per Table and ActName. Name is not compared,
					' and the first match stops the scan.
					Do While j < myMum.arrFormulaFields.Count And blnFieldAdded = False
						Dim tField As frmReports2.FormulaField = CType(myMum.arrFormulaFields(j), frmReports2.FormulaField)
						If tField.fField.Table = newField.Table And tField.fField.ActName = newField.ActName Then
							blnFieldAdded = True
						End If
						j = j + 1
					Loop

					If blnFieldAdded = False Then
						Dim newFormField As New frmReports2.FormulaField
						' A new formula field is tied to this document formula's ID.
						newFormField.FormulaID = myDocFormula.ID
						newFormField.fField = newField
						myMum.arrFormulaFields.Add(newFormField)
					End If
					newElse.ifFormula = 0

				Case "Static Value"
					Dim newStatic As New s3GBCode.StaticValue()
					newStatic.ID = CType(myMum.myStaticTable.Rows(comboElseValue.SelectedIndex)("SYSREPORTSTATIC"), Int64)
					newStatic.Name = CType(myMum.myStaticTable.Rows(comboElseValue.SelectedIndex)("sNAME"), String)
					newElse.ifStatic = newStatic

				Case "Existing Formula"
					Dim tDocFormula As frmReports2.DocFormula = CType(myMum.arrFormulae(comboElseValue.SelectedIndex), frmReports2.DocFormula)
					newElse.ifFormula = tDocFormula.ID

				Case "Formula"
					If thisStatement.blnStatementElseMod = True Then
						Dim j As Integer = 0
						' The Else was changed, so the formula it used before, and all
						' formulas nested under it, are removed first. Same index rule as the
						' Then loop above.
						Do While j < arrTempFormulae.Count
							Dim tDocFormula As frmReports2.DocFormula = CType(arrTempFormulae(j), frmReports2.DocFormula)
							If tDocFormula.topFormula = thisStatement.sElse.ifFormula Or tDocFormula.ID = thisStatement.sElse.ifFormula Then
								arrTempFormulae.RemoveAt(j)
							Else
								j = j + 1
							End If
						Loop
						newElse.ifFormula = thisStatement.sElse.iTempFormula
					Else
						newElse.ifFormula = thisStatement.sElse.ifFormula
					End If


			End Select
			thisStatement.sElse = newElse
			' Clears the modified flag so a later save does not remove the Else formula again.
			thisStatement.blnStatementElseMod = False

			myDocFormula.Statement = thisStatement
			If blnTotalCalc = False Then
				myDocFormula.Statement.StatementName = My.Forms.frmReports2.GetDocFormulaText(myDocFormula, True, True, arrTempFormulae)
			Else
				' Total calculations take their text from the first row's Detail column
				' instead of building it.
				myDocFormula.Statement.StatementName = myFormulaDetailTable.Rows(0)("Detail")
			End If
		End If

		myDocFormula.Visible = False

		Dim blnAdd As Boolean = False
		Dim iIndex As Integer = 0
		' Adds the document formula only if its ID is not already in the list. A new formula
		' is already there, so it is not duplicated.
		Do While iIndex < arrTempFormulae.Count And blnAdd = False
			Dim tDocFormula As frmReports2.DocFormula = CType(arrTempFormulae(iIndex), frmReports2.DocFormula)
			If tDocFormula.ID = myDocFormula.ID Then
				blnAdd = True
			End If
			iIndex = iIndex + 1
		Loop

		If blnAdd = False Then
			arrTempFormulae.Add(myDocFormula)
		End If

		' Hands the result back to whichever form opened this dialog: the formula dialog that
		' opened it, or else the report form.
		If myBrother Is Nothing Then
			myMum.valDocFormula = myDocFormula

		Else
			myBrother.valDocFormula = myDocFormula

		End If
	End Sub

	Public Function GetFormulaString(ByVal myFormula As frmReports2.Formula) As String
		Dim tempString As String = ""

		Dim i As Integer = 0
		Do While i <= myFormula.Operations.Count - 1
			Dim tOperation As frmReports2.Operation = CType(myFormula.Operations(i), frmReports2.Operation)
			' Check if there is a bracket, check which type and add!
			If tOperation.LBracket = True Or tOperation.RBracket = True Then
				If tOperation.LBracket = True Then
					tempString = tempString & "("
				Else
					tempString = tempString & ")"
				End If
			Else
				If Not tOperation.Condition Is Nothing Then
					tempString = tempString & FixNull(tOperation.Condition)
				End If
				If Not tOperation.m Is Nothing Then
					tempString = tempString & FixNull(tOperation.m)
				End If
				' Every operand is written as its Number, or as "1" when Number is unset. So
				' validation checks the shape of the expression, not real field or total
				' values. For example, a field, then "+" with Number 5, gives "1+5".
				If tOperation.Field.ActName Is Nothing = False Or tOperation.opStaticValue.ID = 0 = False Or tOperation.myFormula.Formula.FormulaName Is Nothing = False Or tOperation.myFormula.Statement.StatementName Is Nothing = False Or tOperation.Number <> Nothing Or tOperation.Total.iFieldID <> 0 Or tOperation.Total.iFormulaID <> 0 Or tOperation.Text Is Nothing = False Then


					' Number is compared with Nothing, so its default value counts as unset
					' and is written as "1".
					If tOperation.Number <> Nothing Then
						tempString = tempString & tOperation.Number.ToString()
					Else
						tempString = tempString & "1"
					End If
				End If
			End If
			i = i + 1
		Loop

		Return tempString
	End Function

	''' <summary>
	''' Returns False when evaluating the test string throws. Plain formulas go through
	''' SolveStringBrackets; If conditions go through CheckStatement.
	''' </summary>
	Public Function CheckFormula(ByVal cFormula As frmReports2.Formula) As Boolean
		Dim blnValidFormula As Boolean = True
		Dim tempString As String = ""
		tempString = GetFormulaString(cFormula)

		If blnIf = False Then
			Try
				Dim testValue As Double = CType(SolveStringBrackets(tempString), Double)
			Catch errVal As Exception
				blnValidFormula = False
			End Try
		Else
			Try
				If CheckStatement(tempString) = False Then
					blnValidFormula = False
				End If
			Catch errVal As Exception
				blnValidFormula = False
			End Try
		End If

		Return blnValidFormula
	End Function

	''' <summary>
	''' Scans one character at a time (Mid is 1-based). Text collected before each comparison or
	''' And/Or is passed to SolveStringBrackets, and an exception ends the scan as invalid.
	''' </summary>
	Public Function CheckStatement(ByVal Statement As String) As Boolean
		Dim blnValid As Boolean = True
		Dim i As Integer = 0
		Dim sectionStatement As String = ""
		i = 1
		Do While i <= Statement.Length And blnValid = True
			If Mid(Statement, i, 1) = "=" Or Mid(Statement, i, 1) = ">" Or Mid(Statement, i, 1) = "<" Or Mid(Statement, i, 1) = "<" Or Mid(Statement, i, 1) = ">" Or Mid(Statement, i, 3) = "And" Or Mid(Statement, i, 2) = "Or" Or Mid(Statement, i, 1) = "<=" Or Mid(Statement, i, 3) = ">=" Or Mid(Statement, i, 3) = "<>" Then
				' is the start of a decision part
				' solve the already found formula

				If sectionStatement <> "" Then
					' solve me!
					Try
						SolveStringBrackets(sectionStatement)
					Catch errVal As Exception
						blnValid = False
					End Try
					sectionStatement = ""
				End If
			Else
				sectionStatement = sectionStatement & Mid(Statement, i, 1)
			End If
			i = i + 1
		Loop

		If blnValid = True And sectionStatement <> "" Then
			Try
				SolveStringBrackets(sectionStatement)
			Catch errVal As Exception
				blnValid = False
			End Try
		End If

		Return blnValid
	End Function
	''' <summary>
	''' Applies operators strictly left to right with no precedence. For example, "2+3*4" gives
	''' "20", not "14". With no operator, the input is returned unchanged.
	''' </summary>
	Function Solvestring(ByVal sEquation As String) As String
		' Will solve the equation in the string with which operation is first in the string.
		' NOTE, NOT PRIORITY MINDED!

		Dim i As Integer = 1

		' So remove one from the string and solve.....
		Dim answer As String = ""

		Dim bln_operator As Boolean = False
		' Firstly, lets check there is an operation in this section
		Do While bln_operator = False And i <= sEquation.Length
			If Mid(sEquation, i, 1) = "+" Or Mid(sEquation, i, 1) = "-" Or Mid(sEquation, i, 1) = "/" Or Mid(sEquation, i, 1) = "*" Or Mid(sEquation, i, 1) = "^" Then
				bln_operator = True
			End If
			i = i + 1
		Loop
		If bln_operator = True Then
			' Now Lets solve the string
			' need to find one before and one after!
			Dim bef As String = ""
			Dim aft As String = ""
			Dim at As Double = 1.0
			i = 1
			Do While i <= sEquation.Length
				If Mid(sEquation, i, 1) = "+" Or Mid(sEquation, i, 1) = "-" Or Mid(sEquation, i, 1) = "/" Or Mid(sEquation, i, 1) = "*" Or Mid(sEquation, i, 1) = "^" Then
					If answer = Nothing Then
						answer = Mid(sEquation, at, i - at)
					Else
						' aft is the text between the previous operator at position at and
						' this one at position i.
						aft = Mid(sEquation, at + 1, (i - at) - 1)
						' solve, either way
						' answer is in Bef and aft is entered!
					End If
					If aft <> Nothing Then

						Try
							Dim symbPR As String = Mid(sEquation, at, 1)
							If symbPR = "+" Then
								answer = (CType(answer, Decimal) + CType(aft, Decimal)).ToString()
							ElseIf symbPR = "-" Then
								answer = (CType(answer, Decimal) - CType(aft, Decimal)).ToString()
							ElseIf symbPR = "/" Then
								answer = (CType(answer, Decimal) / CType(aft, Decimal)).ToString()
							ElseIf symbPR = "*" Then
								answer = (CType(answer, Decimal) * CType(aft, Decimal)).ToString()
							ElseIf symbPR = "^" Then
								answer = (CType(answer, Decimal) ^ CType(aft, Decimal)).ToString()
							End If
						Catch errVal As Exception
							' If the Decimal conversion fails, the step is retried late-bound
							' on the strings. Here + joins the two strings, while -, / and *
							' convert both to Double, so "5/0" gives Infinity instead of an
							' error.
							Dim symbPR As String = Mid(sEquation, at, 1)
							If symbPR = "+" Then
								answer = answer + aft
							ElseIf symbPR = "-" Then
								answer = answer - aft
							ElseIf symbPR = "/" Then
								answer = answer / aft
							ElseIf symbPR = "*" Then
								answer = answer * aft
							ElseIf symbPR = "^" Then
								answer = answer ^ aft
							End If
						End Try
						aft = Nothing
					End If
					at = i
				ElseIf i = sEquation.Length Then
					If aft = Nothing And at + 1 <= sEquation.Length Then
						aft = Mid(sEquation, at + 1, ((i) - at))
					End If
					' Last Account

					Try
						Dim symbPR As String = Mid(sEquation, at, 1)
						If symbPR = "+" Then
							answer = (CType(answer, Decimal) + CType(aft, Decimal)).ToString()
						ElseIf symbPR = "-" Then
							answer = (CType(answer, Decimal) - CType(aft, Decimal)).ToString()
						ElseIf symbPR = "/" Then
							answer = (CType(answer, Decimal) / CType(aft, Decimal)).ToString()
						ElseIf symbPR = "*" Then
							answer = (CType(answer, Decimal) * CType(aft, Decimal)).ToString()
						ElseIf symbPR = "^" Then
							answer = (CType(answer, Decimal) ^ CType(aft, Decimal)).ToString()
						End If
					Catch errVal As Exception
						Dim symbPR As String = Mid(sEquation, at, 1)
						If symbPR = "+" Then
							answer = answer + aft
						ElseIf symbPR = "-" Then
							answer = answer - aft
						ElseIf symbPR = "/" Then
							answer = answer / aft
						ElseIf symbPR = "*" Then
							answer = answer * aft
						ElseIf symbPR = "^" Then
							answer = answer ^ aft
						End If
					End Try
				End If
				i = i + 1
			Loop
		Else
			answer = sEquation
		End If
		' RETURN SOLVED FORMULA
		Return answer
	End Function

End Class
