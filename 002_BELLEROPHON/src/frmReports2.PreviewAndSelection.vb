' Previews a report and manages the selection formulas that constrain it. PreviewReport clears the
' report tables, gets the query from GetQuery, and then either starts ReadReport on a background
' thread while timerPreview ticks, or, when blnCall is set, reads synchronously, binds the report
' and prints or exports it. Selection formulas live in two tables linked by "Formula ID":
' mySelectTable holds one row per value and myConstraintFieldTable one row per formula, and the
' button handlers add, edit and remove rows in both. EquateString, CalcTotal and
' GetTotalColumnName are used by ReadReport when it works out totals and IF statements for each
' record.
Imports DevExpress
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGauges.Base
Imports DevExpress.XtraGauges.Win
Imports DevExpress.XtraGauges.Win.Gauges
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraTab
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraCharts
Imports DevExpress.XtraLayout
Imports DevExpress.XtraPrinting
Imports DevExpress.Accessibility
Imports DevExpress.XtraBars
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Frames
Imports DevExpress.XtraTreeList.Menu
Imports DevExpress.Charts
Imports DevExpress.XtraTreeList.ToolTip
Imports DevExpress.XtraTreeList.Helpers

Partial Public Class frmReports2
	Inherits System.Windows.Forms.Form

#Region "Make DataTypes"
#End Region

#Region "Preview Report"
	Public Sub PreviewReport()
		Dim iCount, jCount, k, kCount As Integer
		Dim myRecordset As ADODB.Recordset
		Dim sEqua As String = ""
		myRecordset = New ADODB.Recordset
		System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
		Try

			'myWhereSaveTable is to save all WHERE clauses so constraints can be applied. Reset the table
			Me.myWhereSaveTable.Rows.Clear()
			'Get the SQL Query. If query is empty then constraint values are not present
			mySQLString = GetQuery()

			'Clear the table selections
			For iAloop = 0 To arrTables.Count - 1
				' The field tables are emptied here because ReadReport always writes into the last
				' row of each table, so every run has to start with no rows.
				Me.arrTables.Item(iAloop).rows.clear()
			Next
			Me.myReportTotals.Rows.Clear()
			Me.myReportTables.Rows.Clear()
			Me.myReportFormulas.Rows.Clear()
			Me.myReportStatic.Rows.Clear()
			Me.myReportMain.Rows.Clear()

			'If mysql is "" then constraint values are not present
			If mySQLString <> "" Then

				Me.designPanel.Focus()
				' CommandTimeout is in seconds; an error whose message contains "Timeout expired"
				' is caught below and turned into a prompt to narrow the selection.
				Me.myDad.myConnection.CommandTimeout = 60

				' In the threaded path ReadReport runs on t while timerPreview fires every 50 ms.
				' Binding and output happen only in the synchronous branch, and the cursor is
				' reset at once because the UI thread stays free.
				If Not blnCall Then
					t = New Threading.Thread(AddressOf ReadReport)
					System.Windows.Forms.Cursor.Current = Cursors.Default
					Me.timerPreview.Interval = 50
					Me.timerPreview.Start()
					t.Start()
				Else
					' ReadReport finishes before the report is bound here, so the report sees
					' every row that was read.
					Call ReadReport()
					myReport.DataSource = myReportSet
					myReport.DataMember = "Report Data"
					' blnCall is already true in this branch, so the output depends on the flags
					' checked in order: blnPrint, then blnPrintDiag, then blnSaveFile. Only the
					' first flag that is set takes effect.
					If blnCall Or blnPrint Then
						If blnPrint Then
							myReport.Print(sPrinterName)
						ElseIf blnPrintDiag Then
							myReport.PrintDialog()
						ElseIf blnSaveFile Then
							With myReport.ExportOptions.Image
								.Format = System.Drawing.Imaging.ImageFormat.Jpeg
								' SingleFilePageByPage writes all pages into one image file at
								' sSavePath plus ".jpeg".
								.ExportMode = ImageExportMode.SingleFilePageByPage
							End With
							myReport.ExportToImage(sSavePath & ".jpeg")
							myReport.CreateDocument()
						End If
					End If

					'Delete Selections Unrelated To Current Tables
					sQuery = mySQLString
					blnModified = False

					' Rows from both selection tables whose formula ID is in arrParamFormIDs are
					' deleted after the report has been produced.
					For iAloop = 0 To arrParamFormIDs.Count - 1
						k = CInt(arrParamFormIDs.Item(iAloop))
						jCount = 0
						While jCount < myConstraintFieldTable.Rows.Count
							If myConstraintFieldTable.Rows(jCount).Item("Formula ID") = k Then
								myConstraintFieldTable.Rows.RemoveAt(jCount)
								' After RemoveAt the next row moves into the same index, so jCount
								' is stepped back and the following +1 cancels it out. For
								' example, with IDs [5,5,7] and k=5, index 0 is checked three
								' times and only the row with 7 is kept.
								jCount -= 1
							End If
							jCount += 1
						End While
						jCount = 0
						While jCount < mySelectTable.Rows.Count
							If mySelectTable.Rows(jCount).Item("Formula ID") = k Then
								mySelectTable.Rows.RemoveAt(jCount)
								jCount -= 1
							End If
							jCount += 1
						End While

					Next

				End If
			End If

		Catch ex As Exception
			If ex.Message.Contains("Timeout expired") Then
				cMsgBoxOK("OK", "Result data too large. Please refine the Selection criteria.", "Error", False, False)
				Me.designPanel.SelectedTabIndex = 0
			Else
				cMsgBoxOK("OK", "There was an error previewing the report.", "Error", False, False)
			End If
		End Try

		Me.designPanel.Cursor = Cursors.Default

	End Sub
#End Region

#Region "Selection Equation"

	''' <summary>
	''' Scans the equation one character at a time. Characters go to sFirst until a comparison sign
	''' appears, the signs build up in sEqua (so "&lt;" followed by "&gt;" gives "&lt;&gt;"), and
	''' the characters after that go to sSecond. At an "Or", an "And" or the last character, both
	''' sides are evaluated with SolveStringBrackets and compared as strings, not as numbers. Or
	''' returns True at the first clause that holds; And continues only while EquateString stays
	''' True, because the loop condition checks it.
	''' </summary>
	Public Function EquateString(ByVal sEquation As String) As Boolean
		Dim sFirst As String = ""
		Dim sSecond As String = ""
		Dim iCount As Integer = 1
		Dim sEqua As String = ""
		EquateString = True
		'Take Selection equation and solve constraints. This is so we can equate to areas

		While iCount <= sEquation.Length And EquateString

			' The first letter of "Or" or "And" is left out of both operands; the skips below step
			' past the rest of the keyword.
			If Mid(sEquation, iCount, 2) = "Or" Or Mid(sEquation, iCount, 3) = "And" Then
			ElseIf Mid(sEquation, iCount, 1) = "=" Or Mid(sEquation, iCount, 1) = ">" Or Mid(sEquation, iCount, 1) = "<" Then
				sEqua = sEqua & Mid(sEquation, iCount, 1)
			ElseIf sEqua = "" Then
				sFirst = sFirst & Mid(sEquation, iCount, 1)
			Else
				sSecond = sSecond & Mid(sEquation, iCount, 1)
			End If

			' The last character has already been added to an operand above, so the final clause
			' is complete when it is evaluated here. An unknown operator leaves the result
			' unchanged.
			If Mid(sEquation, iCount, 2) = "Or" Or Mid(sEquation, iCount, 3) = "And" Or iCount = sEquation.Length Then
				sFirst = SolveStringBrackets(sFirst)
				sSecond = SolveStringBrackets(sSecond)

				Select Case sEqua
					Case "="
						EquateString = (sFirst = sSecond)
					Case ">"
						EquateString = (sFirst > sSecond)
					Case "<"
						EquateString = (sFirst < sSecond)
					Case ">="
						EquateString = (sFirst >= sSecond)
					Case "<="
						EquateString = (sFirst <= sSecond)
					Case "<>"
						EquateString = (sFirst <> sSecond)
				End Select
				' For example, "1=2Or3=3": the first clause is False, so the result is reset to
				' True, and the second clause, compared at the end of the string, returns True.
				If Mid(sEquation, iCount, 2) = "Or" Then
					If EquateString Then Exit Function
					EquateString = True
					' Together with the loop's own +1 this steps past the two letters of "Or". For
					' "And" the +2 plus the loop's +1 steps past its three letters.
					iCount += 1
				End If
				If Mid(sEquation, iCount, 3) = "And" Then
					iCount += 2
				End If
				sFirst = ""
				sSecond = ""
				sEqua = ""
			End If
			iCount += 1
		End While

	End Function

#End Region

	''' <summary>
	''' Sorts the list in place first; the Median positions depend on that order. Count and Distinct
	''' Count include the "0" entries that ReadReport adds for empty inputs. An unknown type returns
	''' "".
	''' </summary>
	Public Function CalcTotal(ByVal Total As ReportTotal) As String
		Dim iCount As Integer
		Dim L As ArrayList
		Dim iLCount As Integer
		L = Total.List
		CalcTotal = ""
		iCount = 0
		iLCount = 0
		L.Sort()

		Select Case Total.rTotal.Type
			Case "Count"
				CalcTotal = L.Count.ToString
			Case "Distinct Count"
				Dim myArray As ArrayList
				Dim blnCheckItem As Boolean
				myArray = New ArrayList
				For iCount = 0 To L.Count - 1
					blnCheckItem = False
					For iLCount = 0 To myArray.Count - 1
						If L(iCount) = myArray.Item(iLCount) Then
							blnCheckItem = True
						End If
					Next
					If Not blnCheckItem Then
						myArray.Add(L(iCount))
					End If
				Next
				CalcTotal = myArray.Count.ToString
			Case "Sum", "Average"
				Dim Value As Double
				Value = 0
				For iCount = 0 To L.Count - 1
					' Entries are added as Double through late binding. With an empty list,
					' Average divides 0 by 0, and in Double that gives NaN.
					Value += L(iCount)
				Next
				CalcTotal = Value.ToString
				If Total.rTotal.Type = "Average" Then
					Dim a As Double
					a = Value / L.Count
					CalcTotal = a.ToString
				End If
			Case "Minimum"
				Dim Value As Double
				Value = 0
				For iCount = 0 To L.Count - 1
					' Minimum and Maximum start from the first entry; an empty list returns "0".
					If iCount = 0 Then
						Value = L(iCount)
					ElseIf L(iCount) < Value Then
						Value = L(iCount)
					End If
				Next
				CalcTotal = Value.ToString
			Case "Maximum"
				Dim Value As Double
				Value = 0
				For iCount = 0 To L.Count - 1
					If iCount = 0 Then
						Value = L(iCount)
					ElseIf L(iCount) > Value Then
						Value = L(iCount)
					End If
				Next
				CalcTotal = Value.ToString
			Case "Median"
				If L.Count = 0 Then
					CalcTotal = ""
				ElseIf L.Count Mod 2 = 0 Then
					' An even count averages the two middle entries. With 4 items, (4-1)/2 is 1.5,
					' so Floor gives 1 and Ceiling gives 2. An odd count of 5 gives index 2.
					CalcTotal = ((L(System.Math.Floor(((L.Count - 1) / 2))) + L(System.Math.Ceiling(((L.Count - 1) / 2)))) / 2).ToString
				Else
					CalcTotal = L((L.Count - 1) / 2).ToString
				End If
			Case Else

		End Select

	End Function

	Public Function GetColumnDataType(ByVal Table As String, ByVal Column As String) As String
		' Reads the SQL data type of a dbo column from INFORMATION_SCHEMA; ReadReport compares the
		' result with "image".
		myExecString = "SELECT DATA_TYPE FROM INFORMATION_SCHEMA.COLUMNS WHERE (TABLE_NAME = '" & CheckString(Table) & "') AND (COLUMN_NAME = '" & CheckString(Column) & "') AND (TABLE_SCHEMA = 'dbo')"
		myExec.CommandText = myExecString
		myExec.Connection = myDad.myOleConnection
		GetColumnDataType = FixNull(myExec.ExecuteScalar)
	End Function

	Public Function GetDataField(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As String
		GetDataField = ""
		Dim Value As Object
		Value = ""
		' This assigns the shared mySQLString, so calling it replaces the query text that
		' PreviewReport and ReadReport read.
		mySQLString = "SELECT TOP 1 " & CheckString(myField) & " FROM " & CheckString(myTable) & " WHERE " & CheckString(myWhere)
		myExec.CommandText = mySQLString
		myExec.Connection = myDad.myOleConnection
		Value = myExec.ExecuteScalar
		' No row and a null value both return "".
		If Value Is Nothing Then
			Value = ""
		ElseIf Value Is System.DBNull.Value Then
			Value = ""
		End If
		GetDataField = Value
	End Function

#Region "Formula Handling"

	''' <summary>
	''' Nothing while a new formula is being added; otherwise holds the ID of the formula whose rows
	''' the next save replaces.
	''' </summary>
	Private oEditFormulaID As Object = Nothing

	Private Sub bttnSaveSelection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bttnSaveSelection.Click
		Dim tempRow, tempRow2 As DataRow

		Try
			' Saving needs a subject field, an operation and at least one value in listOp.
			If Me.lookupFieldSubject.Text <> "" And Me.comboOperation.Text <> "" And Me.listOp.Items.Count > 0 Then
				If oEditFormulaID IsNot Nothing Then
					' The loops run backwards so that RemoveAt does not skip the row that moves
					' into the freed index.
					For iAloop = mySelectTable.Rows.Count - 1 To 0 Step -1
						If mySelectTable.Rows(iAloop).Item("Formula ID") = oEditFormulaID Then mySelectTable.Rows.RemoveAt(iAloop)
					Next
					For iAloop = myConstraintFieldTable.Rows.Count - 1 To 0 Step -1
						If myConstraintFieldTable.Rows(iAloop).Item("Formula ID") = oEditFormulaID Then myConstraintFieldTable.Rows.RemoveAt(iAloop)
					Next
					oEditFormulaID = Nothing
				End If
				For iAloop = 0 To listOp.Items.Count - 1
					tempRow = mySelectTable.NewRow
					tempRow.Item("Subject Field") = Me.lookupFieldSubject.Text
					tempRow.Item("Operation") = Me.comboOperation.Text
					tempRow.Item("Value") = listOp.Items(iAloop)
					tempRow.Item("Formula ID") = Me.iFormulaID
					mySelectTable.Rows.Add(tempRow)
				Next
				tempRow2 = myConstraintFieldTable.NewRow
				tempRow2.Item("Field") = Me.lookupFieldSubject.Text
				' ItemIndex is used directly as a row index into myFieldTable, so the lookup's
				' item order must match that table's row order.
				tempRow2.Item("Act Field") = Me.myFieldTable.Rows(lookupFieldSubject.ItemIndex).Item("sACTFIELD")
				tempRow2.Item("Table") = Me.myFieldTable.Rows(lookupFieldSubject.ItemIndex).Item("sTABLE")
				tempRow2.Item("Formula ID") = Me.iFormulaID
				tempRow2.Item("Operation") = Me.comboOperation.Text
				myConstraintFieldTable.Rows.Add(tempRow2)
				' The counter moves on after each save, so an edited formula is saved again under
				' a new ID rather than its old one.
				iFormulaID += 1
				Me.gridSelection.DataSource = myConstraintFieldTable
				' The hidden columns are looked up by name, so this runs only after the grid has
				' generated its columns.
				If Me.gridviewSelection.Columns.Count > 0 Then
					Me.gridviewSelection.Columns.Item("Formula ID").Visible = False
					Me.gridviewSelection.Columns.Item("Act Field").Visible = False
					Me.gridviewSelection.Columns.Item("Table").Visible = False
				End If
				Me.pnlFormulaEdit.Visible = False
				Me.pnlSelectionView.Visible = True
				Me.listOp.Items.Clear()
			Else

				cMsgBoxOK("OK", "Please Complete All Fields", "Error", False, False)

			End If
		Catch ex As Exception
			cMsgBoxOK("OK", "There was an error saving the report selection.", "Error", False, False)
		End Try


	End Sub

	Private Sub bttnRemoveSelection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bttnRemoveSelection.Click
		Dim bFound As Boolean
		Dim iCount, jCount As Integer
		Dim tempRow As DataRow
		Try
			' The removal goes ahead only when cMsgBox returns 1.
			If cMsgBox("Yes", "No", "Remove Selected Formula?", "Remove Formula", False, False) = 1 Then
				bFound = False
				iCount = 0
				jCount = 0
				While jCount < mySelectTable.Rows.Count And Not bFound
					If mySelectTable.Rows(jCount).Item("Formula ID") = Me.gridviewSelection.GetDataRow(Me.gridviewSelection.FocusedRowHandle).Item("Formula ID") Then
						iCount = 0
						While iCount < Me.myConstraintFieldTable.Rows.Count
							tempRow = Me.myConstraintFieldTable.Rows(iCount)
							If tempRow.Item("Formula ID") = mySelectTable.Rows(jCount).Item("Formula ID") Then
								' The index stays where it is after a removal, because the next
								' row moves into that position.
								myConstraintFieldTable.Rows.RemoveAt(iCount)
							Else
								iCount += 1
							End If
						End While
						mySelectTable.Rows.RemoveAt(jCount)
						bFound = True
					End If
					jCount += 1
				End While
				Call PopSelectionList()
			End If
		Catch ex As Exception
			cMsgBoxOK("OK", "There was an error removing the report selection.", "Error", False, False)
		End Try
	End Sub

	Private Sub bttnAddOp_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnAddOp.ButtonClick
		If Me.bttnAddOp.Text <> "" Then
			' Each non-empty entry becomes one value of the formula, and the box is cleared for
			' the next one; the Enter key handler below does the same.
			Me.listOp.Items.Add(Me.bttnAddOp.Text)
			Me.bttnAddOp.Text = ""
		End If
	End Sub

	Private Sub bttnAddOp_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles bttnAddOp.KeyUp
		If e.KeyCode = Keys.Enter Then
			If Me.bttnAddOp.Text <> "" Then
				Me.listOp.Items.Add(Me.bttnAddOp.Text)
				Me.bttnAddOp.Text = ""
			End If
		End If
	End Sub

	Private Sub bttnAddFormula_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bttnAddSelection.Click
		'Show panel control for formula equation maintenance
		Me.pnlFormulaEdit.Visible = True
		Me.pnlSelectionView.Visible = False
		Me.lookupFieldSubject.Text = ""
		Me.comboOperation.SelectedText = ""
		Me.listOp.Items.Clear()
		Me.bttnAddOp.Text = ""
		' Clearing the edit ID makes the next save add a new formula instead of replacing one.
		oEditFormulaID = Nothing
	End Sub

	Private Sub bttnEditSelection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bttnEditSelection.Click
		Dim bFound As Boolean
		Try
			If Me.gridviewSelection.FocusedRowHandle >= 0 Then
				' The focused formula's ID is kept so that its old rows are removed when it is
				' saved again; every value with that ID is loaded into listOp.
				oEditFormulaID = Me.gridviewSelection.GetDataRow(Me.gridviewSelection.FocusedRowHandle).Item("Formula ID")
				Me.pnlFormulaEdit.Visible = True
				Me.pnlSelectionView.Visible = False
				Me.lookupFieldSubject.SelectedText = Me.gridviewSelection.GetDataRow(Me.gridviewSelection.FocusedRowHandle).Item("Field")
				Me.comboOperation.SelectedText = Me.gridviewSelection.GetDataRow(Me.gridviewSelection.FocusedRowHandle).Item("Operation")
				For iAloop = 0 To mySelectTable.Rows.Count - 1
					bFound = (mySelectTable.Rows(iAloop).Item("Formula ID") = Me.gridviewSelection.GetDataRow(Me.gridviewSelection.FocusedRowHandle).Item("Formula ID"))
					If bFound Then
						Me.listOp.Items.Add(mySelectTable.Rows(iAloop).Item("Value"))
					End If
				Next
			End If
		Catch ex As Exception
			cMsgBoxOK("OK", "There was an error editing the report selection.", "Error", False, False)
		End Try
	End Sub


	Private Sub PopSelectionList()
		Dim tempRow As DataRow
		Dim bFound As Boolean
		Try
			' With no focused row (handle below 0) listValues keeps its current items.
			If Me.gridviewSelection.FocusedRowHandle >= 0 Then
				Me.listValues.Items.Clear()
				tempRow = Me.gridviewSelection.GetDataRow(Me.gridviewSelection.FocusedRowHandle)
				For iAloop = 0 To mySelectTable.Rows.Count - 1
					bFound = (mySelectTable.Rows(iAloop).Item("Formula ID") = tempRow.Item("Formula ID"))
					If bFound Then
						Me.listValues.Items.Add(mySelectTable.Rows(iAloop).Item("Value"))
					End If
				Next
			End If
		Catch ex As Exception
			cMsgBoxOK("OK", "There was an error populating the report selection.", "Error", False, False)

		End Try
	End Sub


	Private Sub gridviewSelection_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewSelection.FocusedRowChanged
		Call Me.PopSelectionList()
	End Sub

	Private Sub bttnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bttnCancel.Click
		oEditFormulaID = Nothing
		Me.listOp.Items.Clear()
		Me.bttnAddOp.Text = ""
		Me.lookupFieldSubject.SelectedText = ""
		Me.comboOperation.SelectedText = ""
		Me.pnlSelectionView.Visible = True
		Me.pnlFormulaEdit.Visible = False
	End Sub
#End Region

	Private Sub tabcontrolReports_SelectedPageChanged(ByVal sender As Object, ByVal e As TabPageChangedEventArgs) Handles tabcontrolReports.SelectedPageChanged
		If e.Page.Name IsNot Nothing Then
			If e.Page.Name = "tabpageRelationships" Then
				If Not blnRelations Then
					Dim myForm As New frmReportRelations()
					myForm.myDad = Me.myDad
					' TopLevel must be False before a form can be added as a child control.
					' blnRelations makes sure the form is embedded only once.
					myForm.TopLevel = False
					myForm.Dock = System.Windows.Forms.DockStyle.Fill
					myForm.Visible = True
					myForm.myMum = Me
					Me.tabpageRelationships.Controls.Add(myForm)
					blnRelations = True
				End If
			End If
			If e.Page.Name = "tabpageReportMaintenance" Then
				PopMaintTable()
			End If
			' The field list is refreshed on every tab change, whichever page is selected.
			Call RefreshFieldList()
		End If
	End Sub

	''' <summary>
	''' ReadReport adds "#" in front of this name to find a total's column in the totals table, so
	''' column creation and lookup depend on the same text. For example, FrField "Amount", Type
	''' "Sum" and EvalType "Change Of Field" with EvalField.Name "Region" give "Amount Sum Field
	''' Region", with any reset suffix added after that.
	''' </summary>
	Public Function GetTotalColumnName(ByVal myTotal As RunningTotal) As String
		GetTotalColumnName = ""
		If myTotal.iFieldID <> 0 Then
			GetTotalColumnName = myTotal.FrField & " " & myTotal.Type
		Else
			GetTotalColumnName = myTotal.FormulaName & " " & myTotal.Type
		End If
		'Add the test condition and constraint
		Select Case myTotal.EvalType
			Case "Change Of Group"
				GetTotalColumnName = GetTotalColumnName & " Group " & myTotal.EvalGroup
			Case "Change Of Field"
				GetTotalColumnName = GetTotalColumnName & " Field " & myTotal.EvalField.Name
			Case "Formula"
				GetTotalColumnName = GetTotalColumnName & " Formula " & GetFormulaName(myTotal.EvalFormula)
		End Select
		Select Case myTotal.ResetType
			Case "Change Of Group"
				GetTotalColumnName = GetTotalColumnName & " Group " & myTotal.ResetGroup
			Case "Change Of Field"
				GetTotalColumnName = GetTotalColumnName & " Field " & myTotal.ResetField.Name
			Case "Formula"
				GetTotalColumnName = GetTotalColumnName & " Formula " & GetFormulaName(myTotal.ResetFormula)
		End Select
	End Function

End Class
