' Provides the formula popup editor and the report maintenance grid for the reports form. Opening
' the popup loads either one condition of an IF statement or a plain formula into the popup
' controls, and points newFormula at it. The condition and Else buttons open a frmReportFormula
' dialog seeded from arrFormulae or arrTempFormulae. After the dialog returns OK, the result is
' read from valDocFormula, filed into arrTempFormulae, and the condition or statement is flagged
' as modified with its iTempFormula set. AddFormula registers a DocFormula both in arrFormulae and
' as a column of myReportFormulas, while PopMaintTable and bttnRemoveReport list and delete saved
' reports.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraReports.UI

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

    ' ALL BESPOKE REPORTS


    ' New Formula we are building up
    ' New If Statement we are building up

    'A single Formula for each formula defined for the report

    'The new formulae for the current IF statement for this session only
    '(Cleared when the report is re-saved)

    ' Contains all Formulae and their values - pulled in run-time to format reports

    ' Whether or not we are removing a condition

    ' Arraylist to contain the temp formula for all if statements/else argument
    ' in order to be cleared when report saved

    Private Sub repoButtonEditFormula_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles repoButtonEditFormula.ButtonClick
        Try

            ' The detail grid stays disabled while the popup is open; bttnPopupCancel_Click is
            ' what enables it again.
            gridFormulaDetail.Enabled = False
            ' sender is typed as Object, so Location is resolved late-bound at run time, and the
            ' popup is offset to the right of pnlFormulaNew by the button's own position.
            PopupContainerControl1.Location = New System.Drawing.Point(pnlFormulaNew.Width + sender.location.x, sender.location.y)

            PopupContainerControl1.Show()

            Dim iCount As Integer

            Dim i As DocFormula
            Dim myIFStatement As IfStatement
            ' Index 1 of radiogroupFormula selects the IF statement branch; every other index is
            ' handled as a plain formula.
            If radiogroupFormula.SelectedIndex = 1 Then
                ' IF statement
                If blnNewFormula = True Then
                    ' A formula still being created uses the in-progress newStatement, while an
                    ' existing one takes the statement of the focused row in arrFormulaeView.
                    myIFStatement = newStatement
                Else
                    myIFStatement = CType(arrFormulaeView(gridviewFormulae.FocusedRowHandle), DocFormula).Statement
                End If
                Dim strCalc As String = ""

                ' Formula Details contains the conditions for this if statement.
                Dim myFormula As Formula = myIFStatement.Conditions(FormulaDetailIndex())

                ' The operation texts are joined with no separator, and a condition with no
                ' operations leaves txtCalc empty.
                For iCount = 0 To myFormula.Operations.Count - 1
                    strCalc = strCalc & GetOperationText(CType(myFormula.Operations(iCount), Operation))
                Next
                ' Set the 'Then' value details IF THEN/SELECT IS NOT NULL

                If Not myFormula.sThen.ifField.Name Is Nothing Then
                    ' The Then checks below run in sequence and each one sets comboThenType, so
                    ' the last matching one wins: field 1, formula 3 or 5, total 2, value 0,
                    ' static 4. For example, if both ifField.Name and ifValue are set, the type
                    ' ends at 0.
                    txtThenValue.Text = myFormula.sThen.ifField.Name
                    comboThenType.SelectedIndex = 1
                End If

                ' An ifFormula of 0 means no formula is referenced; otherwise arrFormulae is
                ' searched for the DocFormula with that ID.
                If Not myFormula.sThen.ifFormula = 0 Then
                    iCount = 0
                    Dim blnFormulaSelected As Boolean = False
                    ' blnFormulaSelected stops the search at the first ID match, and if nothing
                    ' matches, the Then controls keep whatever earlier checks set.
                    While iCount < arrFormulae.Count And Not blnFormulaSelected
                        i = CType(arrFormulae(iCount), DocFormula)
                        If i.ID = myFormula.sThen.ifFormula Then

                            ' Visible formulae are shown in comboThenValue as type 3, and hidden
                            ' (custom) ones go on bttnEditCalcFormula as type 5; in both cases
                            ' StatementName is used when set, otherwise FormulaName.
                            If CType(arrFormulae(iCount), DocFormula).Visible Then
                                comboThenType.SelectedIndex = 3
                                blnFormulaSelected = True
                                If Not CType(arrFormulae(iCount), DocFormula).Statement.StatementName Is Nothing Then
                                    comboThenValue.EditValue = CType(arrFormulae(iCount), DocFormula).Statement.StatementName
                                Else
                                    comboThenValue.EditValue = CType(arrFormulae(iCount), DocFormula).Formula.FormulaName
                                End If
                            Else
                                comboThenType.SelectedIndex = 5
                                blnFormulaSelected = True
                                ' CUSTOM FORMULA
                                If Not CType(arrFormulae(iCount), DocFormula).Statement.StatementName Is Nothing Then
                                    bttnEditCalcFormula.EditValue = CType(arrFormulae(iCount), DocFormula).Statement.StatementName
                                Else
                                    bttnEditCalcFormula.EditValue = CType(arrFormulae(iCount), DocFormula).Formula.FormulaName
                                End If
                            End If
                        End If
                        iCount = iCount + 1
                    End While
                End If

                'Return the value (1) or field (2) for arrFormulae
                If Not myFormula.sThen.ifTotal.iFieldID = 0 Then
                    ' A total is shown as Type(field), so a Type of Sum over FrField Amount
                    ' displays "Sum(Amount)"; a non-zero field ID takes precedence over a formula
                    ' ID.
                    comboThenValue.EditValue = myFormula.sThen.ifTotal.Type & "(" & myFormula.sThen.ifTotal.FrField & ")"
                    comboThenType.SelectedIndex = 2
                Else
                    If Not myFormula.sThen.ifTotal.iFormulaID = 0 Then
                        comboThenValue.EditValue = myFormula.sThen.ifTotal.Type & "(" & myFormula.sThen.ifTotal.FormulaName & ")"
                        comboThenType.SelectedIndex = 2
                    End If
                End If
                ' Value
                If Not myFormula.sThen.ifValue Is Nothing Then
                    txtThenValue.Text = myFormula.sThen.ifValue
                    comboThenType.SelectedIndex = 0
                End If

                'static field calculations
                If Not myFormula.sThen.ifStatic.ID = 0 Then
                    ' A static field is present only when its ID is non-zero, and being checked
                    ' last, it overrides every earlier type choice.
                    comboThenType.SelectedIndex = 4
                    comboThenValue.EditValue = myFormula.sThen.ifStatic.Name
                End If

                txtCalc.Text = strCalc

                ' newFormula now holds the condition being edited, so the later popup actions work
                ' on this condition.
                newFormula = myFormula

                ' The IF panels and the popup save button are shown only in IF mode.
                pnlIf.Visible = True
                pnlCalcIf.Visible = True
                bttnPopupSave.Visible = True

            Else

                ' Formula
                Dim strCalc As String = ""
                Dim myFormula As Formula
                If blnNewFormula = True Then
                    myFormula = newFormula
                Else
                    ' A plain formula comes from the focused row's DocFormula.Formula unless a new
                    ' formula is being built.
                    myFormula = CType(arrFormulaeView(gridviewFormulae.FocusedRowHandle), DocFormula).Formula
                End If
                For iCount = 0 To myFormula.Operations.Count - 1
                    strCalc = strCalc & GetOperationText(CType(myFormula.Operations(iCount), Operation))
                Next

                txtCalc.Text = strCalc

                newFormula = myFormula

                ' Plain formulas use only the calculation text, so the IF panels and popup save
                ' stay hidden.
                pnlIf.Visible = False
                pnlCalcIf.Visible = False
                bttnPopupSave.Visible = False
            End If

        Catch ex As Exception
            ' Any failure while loading is reported with a generic message and is not rethrown.
            cMsgBoxOK("OK", "There was an error editing the formula", "Error", False, False)
        End Try
    End Sub

    Private Sub gridviewFormulaDetail_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewFormulaDetail.FocusedRowChanged
        ' If we're not removing a condition
        ' If we're in edit mode

        If blnRemoveCondition = False Then
            ' Editing is allowed only with a real row handle while pnlSaveCancel is visible (edit
            ' mode), and rows whose Detail reads "Else" are locked as separators. The
            ' blnRemoveCondition guard above skips all of this while a condition is being removed.
            If e.FocusedRowHandle >= 0 And pnlSaveCancel.Visible Then
                If FixNull(myFormulaDetailTable.Rows(e.FocusedRowHandle).Item("Detail")) = "Else" Then
                    ' Make it read-only
                    gridviewFormulaDetail.OptionsBehavior.Editable = False

                Else
                    ' Don't make it read-only
                    gridviewFormulaDetail.OptionsBehavior.Editable = True
                End If
            Else
                'In edit mode but no row selected
                gridviewFormulaDetail.OptionsBehavior.Editable = False
            End If

            ' Rows are added as condition, Else, condition…, so condition rows have even handles
            ' 0, 2, 4; the -1 handle for no row gives -1 Mod 2 = -1, which keeps removal disabled.
            If e.FocusedRowHandle Mod 2 = 0 And pnlSaveCancel.Visible Then
                bttnRemoveCondition.Enabled = True
            Else
                bttnRemoveCondition.Enabled = False
            End If
        End If
    End Sub


    Private Sub bttnPopupCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnPopupCancel.Click
        ' Cancel hides the popup, re-enables the detail grid and clears the captions left by the
        ' two formula buttons.
        PopupContainerControl1.Hide()
        gridFormulaDetail.Enabled = True
        bttnEditCalcFormula.Text = ""
        bttnFormTxt.Text = ""
    End Sub

    Private Sub bttnAddConditon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAddConditon.Click

        Try
            ' An Else separator row is added only when rows already exist, so three clicks produce
            ' condition, Else, condition, Else, condition.
            If gridviewFormulaDetail.RowCount > 0 Then
                Dim myFormulaDetailRow = myFormulaDetailTable.NewRow

                myFormulaDetailRow("Detail") = "Else"
                myFormulaDetailTable.Rows.Add(myFormulaDetailRow)
            End If

            ' Only condition rows get a matching Formula in the statement's Conditions list; Else
            ' rows have none.
            Dim myFormulaDetailRow2 = myFormulaDetailTable.NewRow

            ' Add new condition onto the current statement
            Dim newFormula As New Formula
            ' Operations starts as an empty list so that loops over it see zero items instead of
            ' Nothing.
            newFormula.Operations = New ArrayList
            If blnNewFormula = True Then
                newStatement.Conditions.Add(newFormula)
            Else
                ' For an existing formula, the condition is appended to the statement of the
                ' focused row in arrFormulaeView.
                CType(arrFormulaeView(gridviewFormulae.FocusedRowHandle), DocFormula).Statement.Conditions.Add(newFormula)
            End If

            myFormulaDetailTable.Rows.Add(myFormulaDetailRow2)
        Catch ex As Exception
            ' Any failure while adding is reported with a generic message and is not rethrown.
            cMsgBoxOK("OK", "There was an error adding the condition.", "Error", False, False)
        End Try
    End Sub

    ' Formula button for the confition formula


    Private Sub bttnEditCalcFormula_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditCalcFormula.ButtonClick

        ' FULL FORMULA EDIT FOR THE CONDITIONAL WHERE ADDED

        Try
            Dim myNewForm As New frmReportFormula
            ' myMum gives the dialog a reference back to this form, and myDad is passed through
            ' unchanged.
            myNewForm.myMum = Me
            myNewForm.myDad = myDad
            myNewForm.Location = New System.Drawing.Point(0, 0)
            Dim FindCounter As Integer = 0
            ' We use this index to loop through arraylists

            myNewForm.arrTempFormulae = arrTempFormulae
            ' The source condition is Me.newFormula while creating, otherwise the condition at
            ' FormulaDetailIndex in newStatement.
            Dim newFormula As Formula
            If blnNewFormula = True Then
                ' If the current formula assignment is new
                newFormula = Me.newFormula
            Else
                ' We are editing the current formula.
                newFormula = CType(newStatement.Conditions(FormulaDetailIndex()), Formula)
            End If

            ' A condition with no referenced formula that has not been changed this session opens
            ' a blank dialog. It gets a fresh ID from GetNewSeed(myDad) and empty Operations and
            ' Conditions lists, with the dialog set to plain-formula mode.
            If newFormula.sThen.ifFormula = 0 And newFormula.blnFormulaThenMod = False Then

                ' If this IF condition has not already been modified 
                ' pass a new DocFormula into the form show dialog
                ' and a new (empty) Formula and IfStatement to reterieve the new data created by the user.
                myNewForm.myDocFormula = Nothing
                myNewForm.myDocFormula.ID = GetNewSeed(myDad)
                myNewForm.newFormula = Nothing
                myNewForm.newFormula.Operations = New ArrayList
                myNewForm.newStatement = Nothing
                myNewForm.newStatement.Conditions = New ArrayList
                myNewForm.radiogroupFormula.SelectedIndex = 0
            Else
                Dim blnFound As Boolean = False
                ' A condition already changed this session is looked up by iTempFormula in
                ' arrTempFormulae; otherwise its saved ifFormula is looked up in arrFormulae.
                If newFormula.blnFormulaThenMod = True Then

                    'Find the index of the object in the temp arraylist
                    'by the ID
                    ' and take that object into the form
                    While FindCounter < arrTempFormulae.Count And Not blnFound
                        If CType(arrTempFormulae(FindCounter), DocFormula).ID = newFormula.sThen.iTempFormula Then
                            ' Return the correct statement/Formula object
                            If Not CType(arrTempFormulae.Item(FindCounter), DocFormula).Formula.FormulaName Is Nothing Then
                                myNewForm.newFormula = CType(arrTempFormulae.Item(FindCounter), DocFormula).Formula
                            Else
                                myNewForm.newFormula = Nothing
                                myNewForm.newStatement = CType(arrTempFormulae.Item(FindCounter), DocFormula).Statement
                            End If
                            myNewForm.myDocFormula = CType(arrTempFormulae.Item(FindCounter), DocFormula)
                            blnFound = True
                        End If
                        FindCounter += 1
                    End While
                Else
                    While FindCounter < arrFormulae.Count And Not blnFound
                        If CType(arrFormulae(FindCounter), DocFormula).ID = newFormula.sThen.ifFormula Then
                            ' Return the correct statement/Formula object
                            If Not CType(arrFormulae.Item(FindCounter), DocFormula).Formula.FormulaName Is Nothing Then
                                myNewForm.newFormula = CType(arrFormulae.Item(FindCounter), DocFormula).Formula
                            Else
                                myNewForm.newFormula = Nothing
                                myNewForm.newStatement = CType(arrFormulae.Item(FindCounter), DocFormula).Statement
                            End If
                            myNewForm.myDocFormula = CType(arrFormulae.Item(FindCounter), DocFormula)
                            blnFound = True
                        End If
                        FindCounter += 1
                    End While

                End If

            End If

            ' blnLoaded is set just before the dialog is shown.
            myNewForm.blnLoaded = True
            If myNewForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Take the values across?
                ' POPULATE THE CORRECT TEMP STATEMENT OR TEMP FORMULA
                If newFormula.blnFormulaThenMod = True Then
                    ' If the dialog returns the same ID that was already in the temp list, that
                    ' entry is replaced in place.
                    If newFormula.sThen.iTempFormula = valDocFormula.ID Then
                        ' Insert newFormula/newStatement
                        Dim blnFound As Boolean = False

                        'Find the index of the object in the temp arraylist
                        'by the ID
                        ' and take that object into the form
                        FindCounter = 0
                        While FindCounter < arrTempFormulae.Count And Not blnFound
                            If CType(arrTempFormulae(FindCounter), DocFormula).ID = newFormula.sThen.iTempFormula Then
                                arrTempFormulae(FindCounter) = valDocFormula
                                blnFound = True
                            End If
                            FindCounter += 1
                        End While
                    Else

                        FindCounter = 0

                        ' Otherwise the old temp entry and every entry whose topFormula is that ID
                        ' are removed. The index advances only when nothing is removed, so shifted
                        ' items are not skipped; for example, IDs 7, 9 (top 7) and 12 with old ID
                        ' 7 leave only 12.
                        While FindCounter < arrTempFormulae.Count
                            If CType(arrTempFormulae(FindCounter), DocFormula).ID = newFormula.sThen.iTempFormula Then
                                arrTempFormulae.RemoveAt(FindCounter)
                            Else
                                If CType(arrTempFormulae(FindCounter), DocFormula).topFormula = newFormula.sThen.iTempFormula Then
                                    arrTempFormulae.RemoveAt(FindCounter)
                                Else
                                    FindCounter += 1
                                End If
                            End If
                        End While
                    End If
                End If
                ' The condition now points at the dialog's result ID and is flagged as modified,
                ' so the next edit looks in arrTempFormulae.
                newFormula.sThen.iTempFormula = valDocFormula.ID
                newFormula.blnFormulaThenMod = True

                ' Set back into the new statement
                newStatement.Conditions(FormulaDetailIndex()) = newFormula

                ' The button caption shows the formula name, or the statement name when the result
                ' is a statement.
                If Not valDocFormula.Formula.FormulaName Is Nothing Then
                    bttnEditCalcFormula.Text = valDocFormula.Formula.FormulaName
                Else
                    bttnEditCalcFormula.Text = valDocFormula.Statement.StatementName

                End If
            End If
            If blnNewFormula = True Then
                ' The local newFormula shadows the field, so Me is needed to store a new formula's
                ' changes back.
                Me.newFormula = newFormula
            End If

        Catch ex As Exception
            ' Any failure while editing is reported with a generic message and is not rethrown.
            cMsgBoxOK("OK", "There was an error editing the formula.", "Error", False, False)
        End Try
    End Sub

    ' Formula button

    Private Sub bttnEditFormula_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditFormula.ButtonClick

        ' FULL FORMULA EDIT FOR THE ELSE IF WHERE ADDED

        Try
            Dim myNewForm As New frmReportFormula
            ' This handler mirrors the condition handler but works on the statement's Else part
            ' through sElse and blnStatementElseMod.
            myNewForm.myMum = Me
            myNewForm.myDad = myDad
            myNewForm.Location = New System.Drawing.Point(0, 0)
            Dim FindCounter As Integer = 0
            ' We use this index to loop through arraylists

            myNewForm.arrTempFormulae = arrTempFormulae

            ' An Else part with no referenced formula that has not been changed this session opens
            ' a blank dialog with a new seed ID.
            If newStatement.sElse.ifFormula = 0 And newStatement.blnStatementElseMod = False Then

                ' If this IF statement has not already been modified 
                ' pass a new DocFormula into the form show dialog
                ' and a new (empty) Formula and IfStatement to reterieve the new data created by the user.
                myNewForm.myDocFormula = Nothing
                myNewForm.myDocFormula.ID = GetNewSeed(myDad)
                myNewForm.newFormula = Nothing
                myNewForm.newFormula.Operations = New ArrayList
                myNewForm.newStatement = Nothing
                myNewForm.newStatement.Conditions = New ArrayList
                myNewForm.radiogroupFormula.SelectedIndex = 0
            Else
                Dim blnFound As Boolean = False
                ' A modified Else part is found by iTempFormula in arrTempFormulae, and an
                ' unmodified one by ifFormula in arrFormulae.
                If newStatement.blnStatementElseMod = True Then

                    'Find the index of the object in the temp arraylist
                    'by the ID
                    ' and take that object into the form
                    While FindCounter < arrTempFormulae.Count And Not blnFound
                        If CType(arrTempFormulae(FindCounter), DocFormula).ID = newStatement.sElse.iTempFormula Then
                            ' Return the correct statement/Formula object
                            Dim tempDocFormula As DocFormula = CType(arrTempFormulae.Item(FindCounter), DocFormula)
                            If Not tempDocFormula.Formula.FormulaName Is Nothing Then
                                myNewForm.newFormula = tempDocFormula.Formula
                            Else
                                myNewForm.newFormula = Nothing
                                ' When a statement is passed, the dialog still receives an empty
                                ' Operations list, and Conditions is created if it is Nothing.
                                myNewForm.newFormula.Operations = New ArrayList
                                myNewForm.newStatement = tempDocFormula.Statement
                                If myNewForm.newStatement.Conditions Is Nothing Then myNewForm.newStatement.Conditions = New ArrayList
                            End If
                            myNewForm.myDocFormula = tempDocFormula
                            blnFound = True
                        End If
                        FindCounter += 1
                    End While
                Else
                    While FindCounter < arrFormulae.Count And Not blnFound
                        If CType(arrFormulae(FindCounter), DocFormula).ID = newStatement.sElse.ifFormula Then
                            ' Return the correct statement/Formula object
                            Dim tempDocFormula As DocFormula = CType(arrFormulae.Item(FindCounter), DocFormula)
                            If Not tempDocFormula.Formula.FormulaName Is Nothing Then
                                myNewForm.newFormula = tempDocFormula.Formula
                            Else
                                myNewForm.newFormula = Nothing
                                myNewForm.newFormula.Operations = New ArrayList
                                myNewForm.newStatement = tempDocFormula.Statement
                                If myNewForm.newStatement.Conditions Is Nothing Then myNewForm.newStatement.Conditions = New ArrayList
                            End If
                            myNewForm.myDocFormula = tempDocFormula
                            blnFound = True
                        End If
                        FindCounter += 1
                    End While

                End If

            End If

            myNewForm.blnLoaded = True
            If myNewForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Take the values across?
                ' POPULATE THE CORRECT TEMP STATEMENT OR TEMP FORMULA

                'Temp modification
                If newStatement.blnStatementElseMod = True Then
                    ' A result with the same ID replaces the existing temp entry; otherwise the
                    ' old entry and its children by topFormula are removed, as in the condition
                    ' handler.
                    If newStatement.sElse.iTempFormula = valDocFormula.ID Then
                        ' Insert newFormula/newStatement
                        Dim blnFound As Boolean = False

                        'Find the index of the object in the temp arraylist
                        'by the ID
                        ' and take that object into the form
                        FindCounter = 0
                        While FindCounter < arrTempFormulae.Count And Not blnFound
                            If CType(arrTempFormulae(FindCounter), DocFormula).ID = newStatement.sElse.iTempFormula Then
                                arrTempFormulae(FindCounter) = valDocFormula
                                blnFound = True
                            End If
                            FindCounter += 1
                        End While
                    Else

                        FindCounter = 0
                        While FindCounter < arrTempFormulae.Count
                            If CType(arrTempFormulae(FindCounter), DocFormula).ID = newStatement.sElse.iTempFormula Then
                                arrTempFormulae.RemoveAt(FindCounter)
                            Else

                                If CType(arrTempFormulae(FindCounter), DocFormula).topFormula = newStatement.sElse.iTempFormula Then
                                    arrTempFormulae.RemoveAt(FindCounter)

                                Else
                                    FindCounter += 1
                                End If
                            End If

                        End While

                    End If
                End If
                ' The Else part is marked as modified and linked to the result's ID before the
                ' caption is updated.
                newStatement.blnStatementElseMod = True
                newStatement.sElse.iTempFormula = valDocFormula.ID
                If Not valDocFormula.Formula.FormulaName Is Nothing Then
                    bttnEditFormula.Text = valDocFormula.Formula.FormulaName
                Else
                    bttnEditFormula.Text = valDocFormula.Statement.StatementName
                End If
            End If

        Catch ex As Exception
            ' Any failure while editing is reported with a generic message and is not rethrown.
            cMsgBoxOK("OK", "There was an error editing the formula.", "Error", False, False)
        End Try
    End Sub


    ''' <summary>
    ''' The DocFormula is always appended to arrFormulae, even when its column already exists in
    ''' myReportFormulas.
    ''' </summary>
    Private Sub AddFormula(ByVal addDocFormula As DocFormula)
        'To the arraylist
        'To the DataTable as dynamic Columns

        ' Add  the Formula to the ArrayList
        arrFormulae.Add(addDocFormula)

        ' Add Dynamic Column to the table
        Dim myColumn As New DataColumn
        ' The column is typed as Object so it can hold any kind of formula value.
        myColumn.DataType = GetType(Object)
        If Not addDocFormula.Formula.FormulaName Is Nothing Then
            ' Column names are "*" plus the formula or statement name, with "*False" added for
            ' hidden ones; a hidden statement Margin becomes "*Margin*False".
            myColumn.ColumnName = "*" & addDocFormula.Formula.FormulaName
        Else
            myColumn.ColumnName = "*" & addDocFormula.Statement.StatementName
        End If
        If Not addDocFormula.Visible Then
            myColumn.ColumnName = myColumn.ColumnName & "*False"
        End If
        myColumn.Caption = myColumn.ColumnName

        ' Duplicate names are skipped, so two formulas with the same name share one column.
        If Not myReportFormulas.Columns.Contains(myColumn.ColumnName) Then
            myReportFormulas.Columns.Add(myColumn)
        End If

    End Sub

    Private Sub PopMaintTable()
        Try
            ' A fresh DataTable is built on every call, so earlier removals or edits are not
            ' carried over.
            myReportMaintTable = New DataTable
            ' 1) Query
            mySQLString = "SELECT SYSREPORTS, sFILENAME, dLASTMODIFIED, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Modified By] FROM agREPORTS LEFT OUTER JOIN " & _
                           "s3STAFF ON agREPORTS.iMODIFIEDBY=s3STAFF.SYSID"
            ' 2) Populate detail table
            Dim Datadapter As New OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            ' The LEFT OUTER JOIN keeps reports whose iMODIFIEDBY matches no staff row, with the
            ' Modified By value left empty.
            Datadapter.Fill(myReportMaintTable)
            gridReportsMaint.DataSource = myReportMaintTable
            ' SYSREPORTS is hidden from view but stays in the table, because removal reads it from
            ' the focused row.
            gridviewReportsMaint.Columns("SYSREPORTS").Visible = False
            gridviewReportsMaint.Columns("sFILENAME").Caption = "Report Name"
            gridviewReportsMaint.Columns("dLASTMODIFIED").Caption = "Last Modified"

        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error loading the reports.", "Error", False, False)
        End Try
    End Sub

    Private Sub bttnRemoveReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveReport.Click
        If gridviewReportsMaint.FocusedRowHandle >= 0 Then
            Dim myFocusedRow As DataRow = gridviewReportsMaint.GetDataRow(gridviewReportsMaint.FocusedRowHandle)
            If Not designPanel.Report Is Nothing Then
                ' The report open in the designer stores its ID as the first comma-separated part
                ' of its Tag, so that report cannot be removed while it is being edited.
                If Not Split(designPanel.Report.Tag, ",")(0) = myFocusedRow.Item("SYSREPORTS").ToString Then
                    ' A cMsgBox result of 1 is taken as Yes, and only then are both the stored
                    ' report and its grid row removed.
                    If cMsgBox("Yes", "No", "Permamently remove the selected report?", "Remove Report", False, False) = 1 Then
                        RemoveReport(CLng(myFocusedRow.Item("SYSREPORTS")))
                        ' The DataTable row is taken from the grid row handle, so sorting or
                        ' filtering the grid does not change which row is removed.
                        myReportMaintTable.Rows.Remove(myFocusedRow)
                    End If
                Else
                    cMsgBoxOK("OK", "The selected report is currently being edited and cannot be removed.", "Error", False, False)
                End If
            Else
                ' With no report open in the designer, no match check is needed before asking for
                ' confirmation.
                If cMsgBox("Yes", "No", "Permamently remove the selected report?", "Remove Report", False, False) = 1 Then
                    RemoveReport(CLng(myFocusedRow.Item("SYSREPORTS")))
                    myReportMaintTable.Rows.Remove(myFocusedRow)
                End If
            End If
        End If
    End Sub

End Class
