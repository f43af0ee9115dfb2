' Runs a formula-editing dialog. The Then and Else type combos choose which value editor is shown
' and refill the value combo from this form's running-total list, formula list or myMum's static
' table. The radio group switches between a plain formula and a conditional statement, and once
' blnLoaded is set it resets the formula being built. Load binds the one-column detail grid and
' the three field lookups and copies the calc combos from myMum. The two edit buttons open a
' nested frmReportFormula that shares myMum, myDad and the same arrTempFormulae list, seed it by
' ID, and after OK swap or purge temp entries and point the Then or Else side at valDocFormula's
' ID.
Imports DevExpress.XtraEditors.Controls
Partial Public Class frmReportFormula
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Clears the value list and text first so choices left from the previous type do not carry
    ''' over; each recognised type then shows exactly one of the four editors, and any other text
    ''' only clears without changing visibility.
    ''' </summary>
    Private Sub comboThenType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboThenType.SelectedValueChanged
        ' This will display the appropriate drop down based on what type is selected
        comboThenValue.Properties.Items.Clear()
        txtThenValue.Text = ""
        With comboThenType.Text
            Select Case .ToString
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
                    ' comboCalcTotal holds only what frmReportFormula_Load copied from myMum, so
                    ' this list reflects myMum's totals as they were when the form loaded.
                    For iALoop = 0 To comboCalcTotal.Properties.Items.Count - 1
                        comboThenValue.Properties.Items.Add(comboCalcTotal.Properties.Items.Item(iALoop))
                    Next
                Case "Existing Formula"
                    txtThenValue.Visible = False
                    comboThenValue.Visible = True
                    lookupThenField.Visible = False
                    bttnEditCalcFormula.Visible = False
                    For iALoop = 0 To comboCalcFormulae.Properties.Items.Count - 1
                        comboThenValue.Properties.Items.Add(comboCalcFormulae.Properties.Items.Item(iALoop))
                    Next
                Case "Static Value"
                    txtThenValue.Visible = False
                    comboThenValue.Visible = True
                    lookupThenField.Visible = False
                    bttnEditCalcFormula.Visible = False

                    ' Static values come from the sNAME column of myMum.myStaticTable rather than
                    ' from comboCalcStatic, so each row adds one entry in table order.
                    For iALoop = 0 To myMum.myStaticTable.Rows.Count - 1
                        comboThenValue.Properties.Items.Add(myMum.myStaticTable.Rows(iALoop)("sNAME"))
                    Next
                Case "Formula"
                    txtThenValue.Visible = False
                    comboThenValue.Visible = False
                    lookupThenField.Visible = False
                    bttnEditCalcFormula.Visible = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Scans the whole list and compares each item with = before deciding, so the cost grows with
    ''' the list; an empty list always gets the value. For example {"A","B"} with "B" is left
    ''' unchanged, while "C" gives {"A","B","C"}.
    ''' </summary>
    Private Sub AddDistinctStringToList(ByVal sValue As String, ByVal arrList As ArrayList)
        Dim iALoop As Integer
        Dim blnExists As Boolean

        ' This adds unique items to the passed arraylist
        iALoop = 0
        blnExists = False
        For iALoop = 0 To arrList.Count - 1
            If arrList(iALoop) = sValue Then
                blnExists = True
            End If
        Next
        If Not blnExists Then
            arrList.Add(sValue)
        End If
    End Sub

    ''' <summary>
    ''' Else-side counterpart of the Then handler, using bttnEditFormula instead of
    ''' bttnEditCalcFormula; unlike the Then handler it leaves the text already in txtElseValue when
    ''' the type changes.
    ''' </summary>
    Private Sub comboElseType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboElseType.SelectedIndexChanged
        ' This will display the appropriate dropdown based on the selected type
        comboElseValue.Properties.Items.Clear()
        With comboElseType.Text
            Select Case .ToString
                Case "Defined Value"
                    txtElseValue.Visible = True
                    comboElseValue.Visible = False
                    lookupElseField.Visible = False
                    bttnEditFormula.Visible = False

                Case "Running Total"
                    txtElseValue.Visible = False
                    comboElseValue.Visible = True
                    lookupElseField.Visible = False
                    bttnEditFormula.Visible = False
                    For iALoop = 0 To comboCalcTotal.Properties.Items.Count - 1
                        comboElseValue.Properties.Items.Add(comboCalcTotal.Properties.Items.Item(iALoop))
                    Next
                Case "Field"
                    txtElseValue.Visible = False
                    comboElseValue.Visible = False
                    lookupElseField.Visible = True
                    bttnEditFormula.Visible = False

                Case "Existing Formula"
                    txtElseValue.Visible = False
                    comboElseValue.Visible = True
                    lookupElseField.Visible = False
                    bttnEditFormula.Visible = False
                    For iALoop = 0 To comboCalcFormulae.Properties.Items.Count - 1
                        comboElseValue.Properties.Items.Add(comboCalcFormulae.Properties.Items.Item(iALoop))
                    Next
                Case "Static Value"
                    txtElseValue.Visible = False
                    comboElseValue.Visible = True
                    lookupElseField.Visible = False
                    bttnEditFormula.Visible = False
                    For iALoop = 0 To myMum.myStaticTable.Rows.Count - 1
                        comboElseValue.Properties.Items.Add(myMum.myStaticTable.Rows(iALoop)("sNAME"))
                    Next
                Case "Formula"
                    txtElseValue.Visible = False
                    comboElseValue.Visible = False
                    lookupElseField.Visible = False
                    bttnEditFormula.Visible = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Index 0 is the plain formula with the conditions panel hidden; any other index sets blnIf
    ''' and shows it. While blnTotalCalc is set, blnIf and the panel stay as Load set them.
    ''' </summary>
    Private Sub radiogroupFormula_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radiogroupFormula.SelectedIndexChanged
        Dim myFormulaTableRow As DataRow
        ' This will reinitialize the table if the formula type is changed
        ' if total is being calculated - don't want to let users change calc-method
        If Not blnTotalCalc Then
            If radiogroupFormula.SelectedIndex = 0 Then
                blnIf = False
                pnlConditions.Visible = False
            Else
                blnIf = True
                pnlConditions.Visible = True
            End If
        End If

        ' Once blnLoaded is set, every change of type discards the work in progress: a new
        ' DocFormula with a new ID from GetNewSeed, a fresh Formula and IfStatement with empty
        ' lists, and an emptied detail grid.
        If blnLoaded Then
            myDocFormula = New frmReports2.DocFormula
            myDocFormula.ID = GetNewSeed(myDad)
            newFormula = New frmReports2.Formula
            newStatement = New frmReports2.IfStatement
            newFormula.Operations = New ArrayList
            newStatement.Conditions = New ArrayList
            myDocFormula.Formula = newFormula
            myDocFormula.Statement = newStatement
            myFormulaDetailTable.Rows.Clear()

            ' Only the plain-formula type gets one blank row back, so there is a row to edit; the
            ' conditional type starts with an empty grid.
            If radiogroupFormula.SelectedIndex = 0 Then
                myFormulaTableRow = myFormulaDetailTable.NewRow
                myFormulaDetailTable.Rows.Add(myFormulaTableRow)
            End If
        End If

    End Sub

    Private Sub frmReportFormula_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myFormulaColumn As DataColumn
        Dim myFormulaTableRow As DataRow

        ' The Detail column has to exist before the grid is bound and before its editor is looked
        ' up by that name below.
        myFormulaColumn = New DataColumn
        myFormulaColumn.DataType = GetType(System.String)
        myFormulaColumn.ColumnName = "Detail"
        myFormulaColumn.Caption = "Detail"
        myFormulaDetailTable.Columns.Add(myFormulaColumn)

        gridFormulaDetail.DataSource = myFormulaDetailTable
        gridviewFormulaDetail.Columns("Detail").ColumnEdit = repoButtonEditFormula
        ' Links myDocFormula to whatever newFormula and newStatement the opening form assigned
        ' before ShowDialog, since Load runs after those assignments.
        myDocFormula.Formula = newFormula
        myDocFormula.Statement = newStatement

        ' Shows field and table in the popup, but both display and value are sFRFIELD, so the edit
        ' value is the field name alone; the Then and Else lookups below are bound the same way
        ' without the wider popup.
        lookupFormulaField.Properties.DataSource = myMum.myFieldTable
        lookupFormulaField.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sFRFIELD", 50, "Field"))
        lookupFormulaField.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sTABLE", 50, "Table"))
        lookupFormulaField.Properties.PopupWidth = 300
        lookupFormulaField.Properties.DisplayMember = "sFRFIELD"
        lookupFormulaField.Properties.ValueMember = "sFRFIELD"

        lookupThenField.Properties.DataSource = myMum.myFieldTable
        lookupThenField.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sFRFIELD", 50, "Field"))
        lookupThenField.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sTABLE", 50, "Table"))
        lookupThenField.Properties.DisplayMember = "sFRFIELD"
        lookupThenField.Properties.ValueMember = "sFRFIELD"

        lookupElseField.Properties.DataSource = myMum.myFieldTable
        lookupElseField.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sFRFIELD", 50, "Field"))
        lookupElseField.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sTABLE", 50, "Table"))
        lookupElseField.Properties.DisplayMember = "sFRFIELD"
        lookupElseField.Properties.ValueMember = "sFRFIELD"

        ' Local copies of myMum's three calc lists feed the Then and Else handlers, which read
        ' from these local combos.
        For iALoop = 0 To myMum.comboCalcTotal.Properties.Items.Count - 1
            comboCalcTotal.Properties.Items.Add(myMum.comboCalcTotal.Properties.Items.Item(iALoop))
        Next
        For iALoop = 0 To myMum.comboCalcFormulae.Properties.Items.Count - 1
            comboCalcFormulae.Properties.Items.Add(myMum.comboCalcFormulae.Properties.Items.Item(iALoop))
        Next
        For iALoop = 0 To myMum.comboCalcStatic.Properties.Items.Count - 1
            comboCalcStatic.Properties.Items.Add(myMum.comboCalcStatic.Properties.Items.Item(iALoop))
        Next

        ' An ID of 0 skips DisplayConditions, so a DocFormula given a non-zero ID is shown through
        ' DisplayConditions before the blank-row check below.
        If myDocFormula.ID <> 0 Then DisplayConditions()

        ' When neither a formula name nor a statement name is set, a blank row is added so the
        ' grid has something to edit.
        If newFormula.FormulaName Is Nothing And newStatement.StatementName Is Nothing Then
            myFormulaTableRow = myFormulaDetailTable.NewRow
            myFormulaDetailTable.Rows.Add(myFormulaTableRow)
        End If

        ' In total-calc mode the form is forced into the conditional type with the type choice and
        ' the If and Then panels hidden, so the calc method cannot be changed.
        If blnTotalCalc Then
            Dim myFormTableRow As DataRow
            blnIf = True
            pnlConditions.Visible = False
            ' Assigning the index raises radiogroupFormula_SelectedIndexChanged when it changes;
            ' that handler leaves blnIf alone in this mode, but if blnLoaded is already set it
            ' rebuilds the formula objects and clears the grid before the row below is added.
            radiogroupFormula.SelectedIndex = 1
            radiogroupFormula.Visible = False
            pnlCalcIf.Visible = False
            pnlThen.Visible = False
            myFormTableRow = myFormulaDetailTable.NewRow
            myFormulaDetailTable.Rows.Add(myFormTableRow)
            ' newFormula itself is placed in the statement's conditions list as a condition entry.
            myDocFormula.Statement.Conditions.Add(newFormula)
        End If
    End Sub

    ''' <summary>
    ''' Opens a nested dialog for the Then side of newFormula. It starts from a fresh formula when
    ''' nothing is linked, from the temp list when sThen.iTempFormula was set by an earlier edit,
    ''' and otherwise from myMum.arrFormulae by sThen.ifFormula; if no ID matches, the child keeps
    ''' its own initial objects.
    ''' </summary>
    Private Sub bttnEditCalcFormula_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditCalcFormula.ButtonClick
        Dim myFormulaForm As New frmReportFormula
        Dim calcFormula As frmReports2.Formula


        myFormulaForm.myMum = myMum
        myFormulaForm.myBrother = Me
        myFormulaForm.myDad = myDad
        myFormulaForm.Location = New Point(0, 0)
        Dim index As Integer

        index = 0

        ' - want to make sure the new formula form has access to all the same temp formulae as all
        'other forms - so setting each forms arraylist to passed arraylist - passing a pointer not values
        myFormulaForm.arrTempFormulae = arrTempFormulae


        ' (10-22-2008) - all of the array list problems mean that just because code has the same names
        'doesn't mean it will work
        calcFormula = newFormula
        ' Zero ifFormula with no earlier edit means nothing is linked yet, so the child gets a new
        ' ID, empty lists and the plain-formula type.
        If calcFormula.sThen.ifFormula = 0 And calcFormula.blnFormulaThenMod = False Then
            myFormulaForm.myDocFormula = New frmReports2.DocFormula
            myFormulaForm.myDocFormula.ID = GetNewSeed(myDad)
            myFormulaForm.newFormula = New frmReports2.Formula
            myFormulaForm.newFormula.Operations = New ArrayList
            myFormulaForm.newStatement = New frmReports2.IfStatement
            myFormulaForm.newStatement.Conditions = New ArrayList
            myFormulaForm.radiogroupFormula.SelectedIndex = 0
        Else
            Dim blnFormulaExists As Boolean
            blnFormulaExists = False

            If calcFormula.blnFormulaThenMod Then
                Dim checkdocform As frmReports2.DocFormula
                Dim modFormula As frmReports2.DocFormula


                ' Stops at the first matching ID. For IDs {5, 9, 12} and iTempFormula 9 the entry
                ' at index 1 is used and the loop ends with index at 2.
                While index < arrTempFormulae.Count And blnFormulaExists = False
                    checkdocform = arrTempFormulae(index)

                    If checkdocform.ID = calcFormula.sThen.iTempFormula Then
                        modFormula = arrTempFormulae(index)
                        ' A DocFormula with a formula name is passed as its Formula; one without
                        ' is treated as an if-statement, so the child gets an empty Formula plus
                        ' the stored Statement.
                        If Not modFormula.Formula.FormulaName Is Nothing Then
                            myFormulaForm.newFormula = modFormula.Formula
                        Else
                            myFormulaForm.newFormula = New frmReports2.Formula
                            myFormulaForm.newStatement = modFormula.Statement
                        End If

                        myFormulaForm.myDocFormula = modFormula
                        blnFormulaExists = True
                    End If
                    index = index + 1
                End While
            Else
                Dim checkdocform As frmReports2.DocFormula
                Dim modFormula As frmReports2.DocFormula
                ' Same lookup as the temp case, but keyed on sThen.ifFormula against myMum's
                ' stored formulae.
                While index < myMum.arrFormulae.Count And blnFormulaExists = False
                    checkdocform = myMum.arrFormulae(index)
                    If checkdocform.ID = calcFormula.sThen.ifFormula Then

                        modFormula = myMum.arrFormulae(index)
                        If Not modFormula.Formula.FormulaName Is Nothing Then
                            myFormulaForm.newFormula = modFormula.Formula
                        Else
                            myFormulaForm.newFormula = New frmReports2.Formula
                            myFormulaForm.newStatement = modFormula.Statement
                        End If

                        myFormulaForm.myDocFormula = modFormula
                        blnFormulaExists = True
                    End If
                    index = index + 1
                End While
            End If
        End If

        ' Set only after seeding, so the child's radio-group handler resets its formula on later
        ' type changes made by the user.
        myFormulaForm.blnLoaded = True

        ' Nothing below runs on Cancel, so the temp list and the Then link are left as they were.
        If myFormulaForm.ShowDialog = DialogResult.OK Then
            If calcFormula.blnFormulaThenMod Then
                ' When the child returned the same ID it was given, the old entry is replaced in
                ' place. For IDs {5, 9, 12}, iTempFormula 9 and valDocFormula.ID 9, index 1
                ' becomes valDocFormula and the order is kept.
                If calcFormula.sThen.iTempFormula = valDocFormula.ID Then
                    Dim myDocForm As frmReports2.DocFormula
                    Dim replacementadded As Boolean

                    replacementadded = False

                    index = 0
                    While index < arrTempFormulae.Count And replacementadded = False
                        myDocForm = arrTempFormulae(index)
                        If myDocForm.ID = calcFormula.sThen.iTempFormula Then
                            arrTempFormulae(index) = valDocFormula
                            replacementadded = True
                        End If
                        index = index + 1
                    End While

                Else
                    Dim docFormToFind As frmReports2.DocFormula
                    Dim oldTotFormToFind As frmReports2.DocFormula
                    index = 0
                    ' A different ID means the old temp entry and every entry whose topFormula
                    ' points at it are dropped. index advances only when nothing was removed,
                    ' because RemoveAt shifts later items down. For IDs {5, 9, 12} where entry 12
                    ' has topFormula 9, removing 9 slides 12 into index 1, where it is also
                    ' removed, leaving {5}.
                    While index < arrTempFormulae.Count

                        docFormToFind = arrTempFormulae(index)
                        oldTotFormToFind = arrTempFormulae(index)
                        If docFormToFind.ID = calcFormula.sThen.iTempFormula Or oldTotFormToFind.topFormula = calcFormula.sThen.iTempFormula Then
                            arrTempFormulae.RemoveAt(index)
                        Else
                            index = index + 1
                        End If

                    End While
                End If

            End If
            ' From here on the Then side is resolved through the temp list by valDocFormula's ID,
            ' not through ifFormula.
            calcFormula.sThen.iTempFormula = valDocFormula.ID
            calcFormula.blnFormulaThenMod = True

            ' Writes calcFormula back into the statement's conditions at the position
            ' FormulaDetailIndex gives, then labels the button with the formula name, or with the
            ' statement name when the formula has none.
            newStatement.Conditions.Item(FormulaDetailIndex()) = calcFormula
            If valDocFormula.Formula.FormulaName Is Nothing Then
                bttnEditCalcFormula.Text = valDocFormula.Statement.StatementName
            Else
                bttnEditCalcFormula.Text = valDocFormula.Formula.FormulaName
            End If


        End If
        ' Runs whether or not the dialog returned OK.
        newFormula = calcFormula

    End Sub

    ''' <summary>
    ''' Else-side counterpart of bttnEditCalcFormula_ButtonClick, keyed on newStatement.sElse and
    ''' blnStatementElseMod. When a stored or temp DocFormula is found, its Statement and Formula
    ''' are set to this form's objects before it becomes the child's myDocFormula.
    ''' </summary>
    Private Sub bttnEditFormula_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditFormula.ButtonClick
        Dim myFormulaForm2 As New frmReportFormula

        myFormulaForm2.myMum = myMum
        myFormulaForm2.myBrother = Me
        myFormulaForm2.myDad = myDad

        myFormulaForm2.Location = New Point(0, 0)
        Dim index As Integer

        ' - want to make sure the new formula form has access to all the same temp formulae as all
        'other forms - so setting each forms arraylist to passed arraylist
        myFormulaForm2.arrTempFormulae = Me.arrTempFormulae

        index = 0

        ' (10-22-2008) - all of the array list problems mean that just because code has the same names
        'doesn't mean it will work
        If newStatement.sElse.ifFormula = 0 And newStatement.blnStatementElseMod = False Then
            myFormulaForm2.myDocFormula = New frmReports2.DocFormula
            myFormulaForm2.myDocFormula.ID = GetNewSeed(myDad)
            myFormulaForm2.newFormula = New frmReports2.Formula
            myFormulaForm2.newFormula.Operations = New ArrayList
            myFormulaForm2.newStatement = New frmReports2.IfStatement
            myFormulaForm2.newStatement.Conditions = New ArrayList
            myFormulaForm2.radiogroupFormula.SelectedIndex = 0
        Else
            Dim blnCalcExists As Boolean
            blnCalcExists = False

            ' (11/04/2007) due to new way handling if statement formula changes
            ' from a pointer problem where if the formula was altered - you still need access to the
            ' the orignal formula AND the new one
            ' - hence this code
            If newStatement.blnStatementElseMod Then
                Dim checktempform As frmReports2.DocFormula
                Dim tempFormula As frmReports2.DocFormula

                ' Stops at the first temp entry whose ID equals sElse.iTempFormula.
                While index < arrTempFormulae.Count And blnCalcExists = False
                    checktempform = arrTempFormulae(index)

                    If checktempform.ID = newStatement.sElse.iTempFormula Then
                        tempFormula = arrTempFormulae(index)
                        If Not tempFormula.Formula.FormulaName Is Nothing Then
                            myFormulaForm2.newFormula = tempFormula.Formula
                        Else
                            myFormulaForm2.newFormula = New frmReports2.Formula
                            myFormulaForm2.newFormula.Operations = New ArrayList
                            myFormulaForm2.newStatement = tempFormula.Statement
                            ' Same as the stored-formula path: the child's statement keeps its
                            ' conditions, and gets an empty list only when it has none.
                            If myFormulaForm2.newStatement.Conditions Is Nothing Then myFormulaForm2.newStatement.Conditions = New ArrayList
                        End If
                        'giving the newly modified if statement to the formulaform
                        tempFormula.Statement = newStatement
                        'changing the existing docformula to the one that has the modified if statement
                        tempFormula.Formula = newFormula
                        myFormulaForm2.myDocFormula = tempFormula

                        blnCalcExists = True
                    End If
                    index = index + 1
                End While
            Else
                Dim checkDoc As frmReports2.DocFormula
                Dim rightSideFormula As frmReports2.DocFormula


                ' Searches myMum's stored formulae by sElse.ifFormula and stops at the first
                ' match.
                While index < myMum.arrFormulae.Count And blnCalcExists = False
                    checkDoc = myMum.arrFormulae(index)
                    If checkDoc.ID = newStatement.sElse.ifFormula Then


                        rightSideFormula = myMum.arrFormulae(index)

                        If Not rightSideFormula.Formula.FormulaName Is Nothing Then
                            myFormulaForm2.newFormula = rightSideFormula.Formula
                        Else
                            myFormulaForm2.newFormula = New frmReports2.Formula
                            myFormulaForm2.newFormula.Operations = New ArrayList
                            myFormulaForm2.newStatement = rightSideFormula.Statement
                            ' The statement handed to the child keeps its settings and its
                            ' conditions. An empty list is given only when it has none.
                            If myFormulaForm2.newStatement.Conditions Is Nothing Then myFormulaForm2.newStatement.Conditions = New ArrayList
                        End If

                        ' The found stored DocFormula is given this form's newStatement and
                        ' newFormula before it is handed to the child as myDocFormula, the same
                        ' steps the temp path takes.
                        rightSideFormula.Statement = newStatement
                        rightSideFormula.Formula = newFormula
                        myFormulaForm2.myDocFormula = rightSideFormula

                        blnCalcExists = True
                    End If
                    index = index + 1
                End While
            End If
        End If

        myFormulaForm2.blnLoaded = True

        ' On Cancel the temp list and the Else link are left unchanged.
        If myFormulaForm2.ShowDialog = DialogResult.OK Then
            If newStatement.blnStatementElseMod Then
                ' The same ID means an in-place replacement of the matching temp entry, keeping
                ' the list order.
                If newStatement.sElse.iTempFormula = valDocFormula.ID Then
                    Dim docform As frmReports2.DocFormula
                    Dim replacementadded As Boolean


                    replacementadded = False

                    index = 0
                    While index < arrTempFormulae.Count And replacementadded = False
                        docform = arrTempFormulae(index)

                        If docform.ID = newStatement.sElse.iTempFormula Then
                            arrTempFormulae(index) = valDocFormula
                            replacementadded = True
                        End If
                        index = index + 1
                    End While
                Else
                    Dim formToFind As frmReports2.DocFormula
                    Dim oldTotForm As frmReports2.DocFormula
                    index = 0
                    ' Drops the old Else temp entry and any entries whose topFormula points at it;
                    ' index stays put after each RemoveAt so the shifted next item is still
                    ' checked.
                    While index < arrTempFormulae.Count

                        formToFind = arrTempFormulae(index)
                        oldTotForm = arrTempFormulae(index)

                        If formToFind.ID = newStatement.sElse.iTempFormula Or oldTotForm.topFormula = newStatement.sElse.iTempFormula Then
                            arrTempFormulae.RemoveAt(index)
                        Else
                            index = index + 1
                        End If
                    End While
                End If
            End If

            'pass the doc formula number to the if statement
            'this - as is - is assuming that the original formula had to be a
            'regular formula - and probably isn't always true
            newStatement.blnStatementElseMod = True
            ' Unlike the Then side, no condition entry is written back here; only the Else link,
            ' its modified flag and the button label change.
            newStatement.sElse.iTempFormula = valDocFormula.ID
            If Not valDocFormula.Formula.FormulaName Is Nothing Then
                bttnEditFormula.Text = valDocFormula.Formula.FormulaName
            Else
                bttnEditFormula.Text = valDocFormula.Statement.StatementName
            End If


        End If

    End Sub


End Class
