' Saves a formula built in the report formula editor. The formula is either a plain calculated
' formula or a conditional statement with conditions and an else branch. The save handler first
' validates everything through CheckFormula, which turns each formula into a test string with
' GetFormulaString and evaluates it with SolveStringBrackets or, when blnIf is set, with
' CheckStatement. A valid formula is then written into several stores the form keeps side by side:
' arrFormulae with myFormulaTable, arrFormulaeView with myFormulaViewTable, the field list
' arrFormulaFields, the editor combo and the columns of myReportFormulas. The form-level flags
' blnIf and blnNewFormula choose the path and must be set before the handler runs.
Imports System.Data
Imports System.Data.SqlClient
Imports ADODB
Imports IDAutomation.LinearBarCode
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Runtime.Serialization.Formatters.Binary
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

#Region " Formulas "

    ''' <summary>
    ''' Validates first and writes nothing unless every check passes. Afterwards, valid or not, it
    ''' clears arrTempFormulae and resets the editor controls. An exception skips those resets, but
    ''' DisableTabsForFormula and DisplayConditions after the Try still run.
    ''' </summary>
    Private Sub bttnSaveFormula_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnSaveFormula.Click
        Dim myFormula As Formula
        Dim myDFormula As DocFormula
        Dim myTotal As ReportTotal
        Dim myFormulaField As FormulaField
        Dim blnValid As Boolean
        Dim anIf As Integer = 0
        Dim i As Integer
        Try
            ' blnIf False means a single calculated formula held in newFormula; otherwise
            ' newStatement with its list of conditions is checked.
            If blnIf = False Then
                blnValid = CheckFormula(newFormula)
            Else
                For iAloop = 0 To newStatement.Conditions.Count - 1
                    myFormula = newStatement.Conditions(iAloop)
                    ' The first condition sets blnValid outright because iAloop = 0 makes the
                    ' right side True, and later conditions AND into it. CheckFormula sits on the
                    ' left, so it runs for every condition even after one has failed.
                    blnValid = CheckFormula(myFormula) And (iAloop = 0 Or blnValid)
                    'refresh values in the statements collection
                    newStatement.Conditions(iAloop) = myFormula
                Next
                ' The else branch needs a selection for the chosen type. A type not listed here,
                ' such as Defined Value, adds no check.
                Select Case comboElseType.SelectedItem.ToString
                    Case "Running Total", "Existing Formula", "Static Value"
                        If comboElseValue.SelectedIndex < 0 Then
                            blnValid = False
                        End If
                    Case "Field"
                        If lookupElseField.ItemIndex < 0 Then
                            blnValid = False
                        End If
                    Case "Formula"
                        ' Both IDs zero means no else formula has been built or saved yet.
                        If newStatement.sElse.iTempFormula = 0 And newStatement.sElse.ifFormula = 0 Then
                            blnValid = False
                        End If
                End Select

            End If
            i = 0
            iAloop = 0
            ' Temporary formulae built during this edit are also checked, and the loop stops at
            ' the first failure. An entry with no FormulaName is taken as a statement, and all of
            ' its conditions are ANDed. CheckFormula uses the current blnIf for each entry.
            Do While iAloop < arrTempFormulae.Count And blnValid = True
                myDFormula = arrTempFormulae(iAloop)
                If Not myDFormula.Formula.FormulaName Is Nothing Then
                    'simple formula
                    blnValid = CheckFormula(myDFormula.Formula)
                Else
                    'statements
                    For anIf = 0 To myDFormula.Statement.Conditions.Count - 1
                        blnValid = CheckFormula(myDFormula.Statement.Conditions(anIf)) And blnValid
                    Next
                End If
                iAloop += 1
            Loop

            If blnValid = True Then
                Dim drFormula As DataRow
                ' drFormula starts as a detached new row; in edit mode it is replaced only if an
                ' ID match is found below.
                drFormula = myFormulaTable.NewRow
                Dim drFormulaView As DataRow
                If blnNewFormula = True Then
                    drFormulaView = myFormulaViewTable.NewRow
                    'create new report formula
                    drFormula = myFormulaTable.NewRow
                Else
                    ' The focused grid row handle is used as an index into myFormulaViewTable, so
                    ' the grid rows must be in the same order as the table rows.
                    drFormulaView = myFormulaViewTable.Rows(gridviewFormulae.FocusedRowHandle)
                    'edit existing formula
                    Dim blnNewMarker As Boolean = False
                    For iAloop = 0 To myFormulaTable.Rows.Count - 1
                        ' The loop does not stop at a match, so if IDs repeat, the last matching
                        ' row is kept.
                        If myFormulaTable.Rows(iAloop).Item("ID") = myFormulaViewTable.Rows(gridviewFormulae.FocusedRowHandle).Item("ID") Then
                            drFormula = myFormulaTable.Rows(iAloop)
                            blnNewMarker = True
                        End If
                    Next
                End If

                If blnNewFormula Then
                    myDFormula = New DocFormula
                    myDFormula.Visible = True
                    ' A new formula gets a fresh ID from GetNewSeed and is marked Visible. Entries
                    ' with Visible False are the only ones the conditional cleanup below may
                    ' delete.
                    myDFormula.ID = GetNewSeed(myDad)
                Else
                    myDFormula = arrFormulaeView(gridviewFormulae.FocusedRowHandle)
                    ' Field links recorded for this ID are removed first, so the edited formula's
                    ' fields can be recorded again without stale entries.
                    RemoveFormulaFields(myDFormula.ID)
                End If
                If blnIf = False Then
                    ' Simple calculated formula path.
                    drFormulaView("Formula") = newFormula.FormulaName
                    drFormulaView("Type") = "Calculated"
                    drFormulaView("ID") = myDFormula.ID

                    'save the formula as a string
                    newFormula.sText = txtCalc.Text
                    ' Records in arrFormulaFields every field the formula uses, tagged with this
                    ' formula's ID.
                    Me.AddFormulaFields(newFormula, myDFormula.ID)
                    myDFormula.Formula = newFormula
                    If blnNewFormula = True Then
                        Dim dcControl As New DataColumn
                        dcControl.DataType = GetType(Object)
                        ' The result column is named "*" plus the formula name. The Contains check
                        ' below is needed because adding a column whose name already exists would
                        ' throw.
                        dcControl.ColumnName = "*" & newFormula.FormulaName
                        dcControl.Caption = "*" & newFormula.FormulaName
                        ' The new formula is appended to both lists, the combo and both tables,
                        ' keeping their positions in step.
                        arrFormulae.Add(myDFormula)
                        arrFormulaeView.Add(myDFormula)
                        comboCalcFormulae.Properties.Items.Add(myDFormula.Formula.FormulaName)
                        If myReportFormulas.Columns.Contains(dcControl.ColumnName) = False Then
                            myReportFormulas.Columns.Add(dcControl)
                        End If

                        'save the formula to the view table
                        myFormulaViewTable.Rows.Add(drFormulaView)

                        drFormula.Item("Formula") = drFormulaView.Item("Formula")
                        drFormula.Item("Type") = drFormulaView.Item("Type")
                        drFormula.Item("ID") = drFormulaView.Item("ID")

                        'save to the formula table
                        myFormulaTable.Rows.Add(drFormula)
                    Else
                        ' Edit path: the view list entry at the focused row is replaced, then the
                        ' same formula is found by ID in arrFormulae.
                        arrFormulaeView(gridviewFormulae.FocusedRowHandle) = myDFormula
                        Dim blnMarker As Boolean = False
                        Dim myFormula2 As DocFormula
                        iAloop = 0
                        Do While blnMarker = False And iAloop < arrFormulae.Count
                            myFormula2 = arrFormulae(iAloop)
                            If myFormula2.ID = myDFormula.ID Then
                                blnMarker = True
                                arrFormulae(iAloop) = myDFormula
                                ' myFormulaTable is updated at the arrFormulae index, which relies
                                ' on both having been appended in the same order.
                                myFormulaTable.Rows(iAloop).Item("ID") = myDFormula.ID
                                myFormulaTable.Rows(iAloop).Item("Formula") = myDFormula.Formula.FormulaName
                                myFormulaTable.Rows(iAloop).Item("Type") = "Calculated"

                            End If
                            iAloop += 1
                        Loop
                    End If
                    bttnPopupSave.Visible = False
                    PopupContainerControl1.Hide()
                    gridFormulaDetail.Enabled = True
                Else
                    ' Conditional statement path.
                    Dim myIf As IfStatement
                    Dim myThen As ifThen
                    Dim myLineFormula As Formula
                    Dim myReportFormula As DocFormula

                    Dim iHold As Integer = 0
                    myIf = newStatement
                    drFormulaView.Item("ID") = myDFormula.ID
                    drFormulaView.Item("Formula") = myIf.StatementName
                    drFormulaView.Item("Type") = "Conditional"
                    ' Each condition whose then-formula was changed during editing has the old
                    ' formula cleaned up before the new one is kept.
                    For iCondition As Integer = 0 To myIf.Conditions.Count - 1
                        myLineFormula = myIf.Conditions(iCondition)
                        If myLineFormula.blnFormulaThenMod = True Then
                            'update the modified status
                            iHold = 0
                            ' Removes hidden formulae that are the old then-formula or whose
                            ' topFormula points at it. iHold advances only when nothing is
                            ' removed, because RemoveAt shifts the next entry into the current
                            ' index. Example: hidden match A at 0 and B at 1; A is removed, and B
                            ' is then checked at index 0.
                            Do While iHold < arrFormulae.Count

                                myReportFormula = arrFormulae(iHold)
                                If myReportFormula.Visible = False Then
                                    If myReportFormula.topFormula = myLineFormula.sThen.ifFormula Or _
                                        myReportFormula.ID = myLineFormula.sThen.ifFormula Then
                                        'delete the formula
                                        arrFormulae.RemoveAt(iHold)
                                        ' A removed entry with a FormulaName is simple and its
                                        ' column is named after the formula; otherwise the
                                        ' statement name identifies the column.
                                        If Not myReportFormula.Formula.FormulaName Is Nothing Then
                                            'Simple
                                            RemoveFormulaColumn(myReportFormula.Formula.FormulaName)
                                        Else
                                            RemoveFormulaColumn(myReportFormula.Statement.StatementName)
                                        End If
                                    Else
                                        'reset the count if a formula is deleted so to keep those below in check
                                        iHold += 1
                                    End If
                                Else
                                    iHold += 1
                                End If
                            Loop
                            myLineFormula.blnFormulaThenMod = False
                            ' The temporary ID built during editing becomes the condition's saved
                            ' then-formula. The flag is cleared so the next save does not clean up
                            ' again.
                            myLineFormula.sThen.ifFormula = myLineFormula.sThen.iTempFormula
                        End If
                        ' The updated condition is written back into the statement's list so the
                        ' changes are kept.
                        myIf.Conditions(iCondition) = myLineFormula
                    Next
                    ' The else branch is rebuilt from the current controls. Only the members set
                    ' by the chosen case are filled in myThen.
                    Select Case comboElseType.Text
                        Case "Defined Value"
                            myThen.ifValue = txtElseValue.Text
                            ' ifFormula 0 marks that the else does not point at a formula.
                            myThen.ifFormula = 0
                        Case "Running Total"
                            ' The comboElseValue index is used directly into arrReportTotals, so
                            ' the combo items must be listed in the same order.
                            myTotal = CType(arrReportTotals(comboElseValue.SelectedIndex), ReportTotal)
                            myThen.ifTotal = myTotal.rTotal
                            myThen.ifFormula = 0
                        Case "Field"
                            Dim myField As Field
                            myField = New Field
                            ' The field is read from the myFieldTable row at the lookup's index,
                            ' using its actual name, display name and table columns.
                            myField.ActName = myFieldTable.Rows(lookupElseField.ItemIndex)("sACTFIELD")
                            myField.Name = myFieldTable.Rows(lookupElseField.ItemIndex)("sFRFIELD")
                            myField.Table = myFieldTable.Rows(lookupElseField.ItemIndex)("sTABLE")
                            myThen.ifField = myField
                            Dim blnCheckMarker As Boolean = False
                            iAloop = 0
                            ' The field is added only if no entry with the same Table and ActName
                            ' exists for any formula. An existing entry keeps its original
                            ' FormulaID.
                            Do While iAloop < arrFormulaFields.Count And blnCheckMarker = False
                                'check to see if the field already exists..if it does dont add it.
                                myFormulaField = CType(arrFormulaFields(iAloop), FormulaField)
                                If myFormulaField.fField.Table = myField.Table And myFormulaField.fField.ActName = myField.ActName Then
                                    blnCheckMarker = True
                                End If
                                iAloop += 1
                            Loop
                            If blnCheckMarker = False Then
                                Dim myNewField As FormulaField
                                myNewField = New FormulaField
                                myNewField.FormulaID = myDFormula.ID
                                myNewField.fField = myField
                                arrFormulaFields.Add(myNewField)
                            End If
                            myThen.ifFormula = 0
                        Case "Existing Formula"
                            ' The combo index is used directly as a position in arrFormulae.
                            myReportFormula = arrFormulae(comboElseValue.SelectedIndex)
                            myThen.ifFormula = myReportFormula.ID
                        Case "Static Value"
                            Dim myStaticReport As StaticValue
                            myStaticReport = New StaticValue
                            ' The static value's ID and name come from the myStaticTable row at
                            ' the combo index.
                            myStaticReport.ID = myStaticTable.Rows(comboElseValue.SelectedIndex)("SYSREPORTSTATIC")
                            myStaticReport.Name = myStaticTable.Rows(comboElseValue.SelectedIndex)("sNAME")
                            myThen.ifStatic = myStaticReport
                        Case "Formula"
                            ' Same cleanup as for changed then-formulae, applied to the else
                            ' formula when it was modified.
                            If myIf.blnStatementElseMod = True Then
                                'update the modified status
                                iHold = 0
                                Do While iHold < arrFormulae.Count

                                    myReportFormula = arrFormulae(iHold)
                                    If myReportFormula.Visible = False Then
                                        If myReportFormula.topFormula = myIf.sElse.ifFormula Or _
                                            myReportFormula.ID = myIf.sElse.ifFormula Then
                                            'delete the formula
                                            arrFormulae.RemoveAt(iHold)
                                            If Not myReportFormula.Formula.FormulaName Is Nothing Then
                                                'Simple
                                                RemoveFormulaColumn(myReportFormula.Formula.FormulaName)
                                            Else
                                                RemoveFormulaColumn(myReportFormula.Statement.StatementName)
                                            End If
                                        Else
                                            iHold += 1
                                        End If
                                    Else
                                        iHold += 1
                                    End If
                                Loop
                                ' The temporary else formula becomes the saved one; if nothing was
                                ' modified, the previously saved ID is kept.
                                myThen.ifFormula = myIf.sElse.iTempFormula
                            Else
                                myThen.ifFormula = myIf.sElse.ifFormula
                            End If
                    End Select
                    myIf.sElse = myThen
                    ' The else-modified flag is cleared so a later save does not repeat the
                    ' cleanup.
                    myIf.blnStatementElseMod = False
                    myDFormula.Statement = myIf
                    If blnNewFormula = True Then
                        ' DataType is not set here, so the column keeps the DataColumn default of
                        ' String.
                        Dim dcControl As New DataColumn
                        dcControl.ColumnName = "*" & myDFormula.Statement.StatementName
                        dcControl.Caption = "*" & myDFormula.Statement.StatementName
                        arrFormulae.Add(myDFormula)
                        arrFormulaeView.Add(myDFormula)
                        comboCalcFormulae.Properties.Items.Add(myDFormula.Statement.StatementName)
                        'check report formulas to see if its already been added
                        If Not myReportFormulas.Columns.Contains(dcControl.ColumnName) Then
                            myReportFormulas.Columns.Add(dcControl)
                        End If
                        drFormula.Item("Formula") = drFormulaView.Item("Formula")
                        drFormula.Item("Type") = drFormulaView.Item("Type")
                        drFormula.Item("ID") = drFormulaView.Item("ID")

                        ' Both tables get the same values, copied from the view row.
                        myFormulaTable.Rows.Add(drFormula)
                        myFormulaViewTable.Rows.Add(drFormulaView)
                    Else
                        arrFormulaeView(gridviewFormulae.FocusedRowHandle) = myDFormula
                        Dim blnCheck As Boolean = False
                        Dim myFormula2 As DocFormula
                        iAloop = 0
                        ' Same ID search as the simple edit path, with myFormulaTable updated at
                        ' the matching arrFormulae index.
                        Do While blnCheck = False And iAloop < arrFormulae.Count
                            myFormula2 = arrFormulae(iAloop)
                            If myFormula2.ID = myDFormula.ID Then
                                blnCheck = True
                                arrFormulae(iAloop) = myDFormula
                                myFormulaTable.Rows(iAloop).Item("ID") = myDFormula.ID
                                myFormulaTable.Rows(iAloop).Item("Formula") = myDFormula.Statement.StatementName
                                myFormulaTable.Rows(iAloop).Item("Type") = "Conditional"

                            End If
                            iAloop += 1
                        Loop
                    End If
                    ' On the conditional path the popup save button is left visible.
                    bttnPopupSave.Visible = True
                End If
                ' Runs for both new and edited formulae once the formula and its table rows are in
                ' place.
                SaveChildFormulae(myDFormula)
                txtCalc.Text = Nothing
                pnlFormulaNew.Enabled = True
            Else

                ' Nothing has been written at this point. The reset below still runs, so the
                ' temporary formulae are discarded.
                cMsgBoxOK("OK", "Formula Is Not Valid", "Error", False, False)
            End If
            blnNewFormula = False
            ' Cleared whether or not the save succeeded.
            arrTempFormulae.Clear()

            Me.RefreshFieldList()
            comboThenType.SelectedIndex = 0
            comboElseType.Properties.ReadOnly = True
            comboElseValue.Properties.ReadOnly = True
            txtElseValue.Properties.ReadOnly = True
            comboElseValue.Properties.ReadOnly = True
            lookupElseField.Properties.ReadOnly = True
            comboThenType.SelectedIndex = 0
            bttnEditFormula.Properties.ReadOnly = True
            bttnAddConditon.Enabled = False
            bttnRemoveCondition.Enabled = False
            ' Conditions panel visibility follows the formula type radio group; index 0 hides it.
            If radiogroupFormula.SelectedIndex = 0 Then
                pnlConditions.Visible = False
            Else
                pnlConditions.Visible = True
            End If
            pnlSaveCancel.Visible = False
            pnlEditNew.Visible = True
            gridviewFormulaDetail.OptionsBehavior.Editable = False
            PopupContainerControl1.Hide()
            gridFormulae.Enabled = True
            bttnEditCalcFormula.Text = ""
            bttnFormTxt.Text = ""
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error saving the formula.", "Error", False, False)
        End Try
        ' Outside the Try, so these run even after an error.
        DisableTabsForFormula(False)
        DisplayConditions()

    End Sub
    ''' <summary>
    ''' For each operation that references a field, and for the formula's then-field, adds a
    ''' FormulaField tagged with iID. A field whose Table and ActName pair is already in
    ''' arrFormulaFields is skipped, whichever formula recorded it. A field used twice in one
    ''' formula is therefore recorded once.
    ''' </summary>
    Private Sub AddFormulaFields(ByVal addFormula As Formula, ByVal iID As Long)
        Dim myOperation As Operation
        Dim myFormulaField As FormulaField
        Dim i As Integer = 0
        Dim iC As Integer = 0
        For i = 0 To addFormula.Operations.Count - 1
            myOperation = addFormula.Operations(i)
            ' An operation counts as a field reference only when Field.ActName is set.
            If Not myOperation.Field.ActName Is Nothing Then
                Dim myField As Field
                myField = myOperation.Field
                Dim bTrueFalse As Boolean
                bTrueFalse = False
                Dim myFormulaFields As FormulaField
                iC = 0
                Do While iC < arrFormulaFields.Count And bTrueFalse = False
                    myFormulaFields = CType(arrFormulaFields(iC), FormulaField)
                    If myFormulaFields.fField.Table = myField.Table And myFormulaFields.fField.ActName = myField.ActName Then
                        bTrueFalse = True
                    End If
                    iC += 1
                Loop
                If bTrueFalse = False Then
                    Dim myNewField As FormulaField
                    myNewField = New FormulaField
                    myNewField.FormulaID = iID
                    myNewField.fField = myField
                    arrFormulaFields.Add(myNewField)
                End If
            End If
        Next
        ' The then-field goes through the same duplicate check as the operation fields.
        If Not addFormula.sThen.ifField.ActName Is Nothing Then
            Dim thenField As Field
            thenField = addFormula.sThen.ifField
            Dim bTrueFalse As Boolean
            bTrueFalse = False
            Dim myFormulaFields As FormulaField
            iC = 0
            Do While iC < arrFormulaFields.Count And bTrueFalse = False
                myFormulaFields = CType(arrFormulaFields(iC), FormulaField)
                If myFormulaFields.fField.Table = thenField.Table And myFormulaFields.fField.ActName = thenField.ActName Then
                    bTrueFalse = True
                End If
                iC += 1
            Loop
            If (bTrueFalse = False) Then

                Dim myNewField As FormulaField
                myNewField = New FormulaField
                myNewField.FormulaID = iID
                myNewField.fField = thenField
                arrFormulaFields.Add(myNewField)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Replaces the first arrFormulae entry whose ID matches. If no entry matches, the list is left
    ''' unchanged.
    ''' </summary>
    Private Sub UpdateFormualaArray(ByVal myFormula As DocFormula)
        Dim bTrueFalse As Boolean
        Dim i As Integer = 0
        bTrueFalse = False
        Do While i < arrFormulae.Count And bTrueFalse = False
            Dim myFormula2 As DocFormula
            myFormula2 = arrFormulae(i)
            If myFormula2.ID = myFormula.ID Then
                bTrueFalse = True
                arrFormulae(i) = myFormula
            End If
            i += 1
        Loop
    End Sub
    ''' <summary>
    ''' Builds a test string that keeps the formula's shape so it can be evaluated. Brackets become
    ''' "(" and ")". Condition and m text are appended as they are. Every operand becomes its
    ''' Number, or "1" if it is not a number. Example: LBracket, a field operand, an operand with
    ''' Number "5", RBracket gives "(15)".
    ''' </summary>
    Public Function GetFormulaString(ByVal myFormula As Formula) As String
        Dim myOperation As Operation
        Dim i As Integer = 0
        GetFormulaString = ""
        For i = 0 To myFormula.Operations.Count - 1

            myOperation = myFormula.Operations(i)
            ' A bracket operation contributes only the bracket; its other members are ignored.
            If myOperation.LBracket = True Or myOperation.RBracket = True Then
                If myOperation.LBracket = True Then
                    GetFormulaString += "("
                Else
                    GetFormulaString += ")"
                End If
            Else
                If Not myOperation.Condition Is Nothing Then
                    GetFormulaString += FixNull(myOperation.Condition)
                End If

                If Not myOperation.m Is Nothing Then
                    GetFormulaString += FixNull(myOperation.m)
                End If

                ' Any kind of operand (field, static value, formula, statement, number, total or
                ' text) adds one value. An operation with none of these adds nothing after its
                ' Condition and m text.
                If Not myOperation.Field.ActName Is Nothing Or _
                myOperation.opStaticValue.ID <> 0 Or _
                Not myOperation.myFormula.Formula.FormulaName Is Nothing Or _
                Not myOperation.myFormula.Statement.StatementName Is Nothing Or _
                myOperation.Number <> vbNullString Or _
                myOperation.Total.iFieldID <> 0 Or _
                myOperation.Total.iFormulaID <> 0 Or _
                Not myOperation.Text Is Nothing Then

                    ' VB compares Nothing and "" as equal, so an empty Number also falls through
                    ' to "1".
                    If myOperation.Number <> vbNullString Then
                        GetFormulaString += myOperation.Number.ToString
                    Else
                        GetFormulaString += "1"
                    End If
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Returns False when the test string cannot be evaluated. The mode is chosen by the form-level
    ''' blnIf, not by the formula passed in, so temporary formulae are checked in the editor's
    ''' current mode.
    ''' </summary>
    Public Function CheckFormula(ByVal cFormula As Formula) As Boolean
        Dim sFormula As String
        CheckFormula = True
        sFormula = GetFormulaString(cFormula)
        'first make a quick check for any mistakes in the formula
        Dim mySolve As Double
        'check calc first
        If blnIf = False Then
            Try
                ' Any exception from evaluation, or from converting the result to Double, marks
                ' the formula invalid.
                mySolve = CDbl(SolveStringBrackets(sFormula))
            Catch ex As Exception
                CheckFormula = False
            End Try
        Else
            Try
                ' CheckStatement returns a Boolean; CInt turns True into -1 and False into 0, so a
                ' result of 0 means the statement failed.
                mySolve = CInt(CheckStatement(sFormula))
                If mySolve = 0 Then CheckFormula = False
            Catch ex As Exception
                CheckFormula = False
            End Try
        End If


    End Function
    ''' <summary>
    ''' Splits the string at comparison and And/Or tokens and evaluates each piece between them with
    ''' SolveStringBrackets. The result is False at the first piece that throws. An empty string
    ''' returns True.
    ''' </summary>
    Public Function CheckStatement(ByVal Statement As String) As Boolean
        CheckStatement = True
        Dim ii As Integer = 0
        Dim sTemp As String = ""
        ii = 1
        ' Mid is 1-based. The loop stops as soon as a piece fails.
        Do While ii <= Statement.Length And CheckStatement = True
            If Mid(Statement, ii, 1) = "=" Or _
            Mid(Statement, ii, 1) = ">" Or _
            Mid(Statement, ii, 1) = "<" Or _
            Mid(Statement, ii, 1) = "<" Or _
            Mid(Statement, ii, 1) = ">" Or _
            Mid(Statement, ii, 3) = "And" Or _
            Mid(Statement, ii, 2) = "Or" Or _
            Mid(Statement, ii, 1) = "<=" Or _
            Mid(Statement, ii, 3) = ">=" Or _
            Mid(Statement, ii, 3) = "<>" Then
                ' The rest of the word is skipped so the letters of "And" or "Or" do not start the
                ' next piece.
                If Mid(Statement, ii, 3) = "And" Then
                    ii += 2
                ElseIf Mid(Statement, ii, 2) = "Or" Then
                    ii += 1
                End If
                ' An empty piece, as between two adjacent operators, is not evaluated. Example
                ' "1+1>=2": at ">" the piece "1+1" is solved; at "=" the piece is empty and
                ' skipped; "2" is solved after the loop.
                If sTemp <> "" Then
                    'solve and exit
                    Try
                        SolveStringBrackets(sTemp)
                    Catch ex As Exception
                        CheckStatement = False
                    End Try
                    sTemp = ""
                End If
            Else
                ' Characters that are not operators are collected into the current piece.
                sTemp &= Mid(Statement, ii, 1)
            End If
            ii += 1
        Loop
        ' Evaluates the piece after the last operator, or the whole string if it had no operator.
        If sTemp <> "" And CheckStatement = True Then
            Try
                SolveStringBrackets(sTemp)
            Catch ex As Exception
                CheckStatement = False
            End Try
        End If
    End Function

#End Region
End Class
