' A report-formula form's popup editor for one formula. It loads either a plain calculation or one
' If condition into the popup. It lets the user build the calculation from operations such as
' brackets. On save, it writes the condition's Then target and its display text back to the detail
' grid and the statement. Adding and removing conditions keeps a separate "Else" row between
' conditions in the detail table. On load, every control on the form gets a hover handler that
' opens help named after the control.
Partial Public Class frmReportFormula
    Inherits DevExpress.XtraEditors.XtraForm

#Region "UI"


    ''' <summary>
    ''' Opens the popup for the current formula and locks the detail grid until Save or Cancel hides
    ''' it again. Radio index 1 means If-statement mode, which loads the condition at
    ''' FormulaDetailIndex. Any other index loads the document's plain calculation and hides the If
    ''' panels and the Save button.
    ''' </summary>
    Private Sub repoButtonEditFormula_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles repoButtonEditFormula.ButtonClick
        '   Open popup edit dialogue
        gridFormulaDetail.Enabled = False
        ' The popup sits below the clicked editor, offset down by the height of PanelControl1.
        PopupContainerControl1.Location = New System.Drawing.Point(sender.location.x, sender.location.y + PanelControl1.Height)
        PopupContainerControl1.Show()
        blnNewFormula = False

        '   Populate Formula Details
        If radiogroupFormula.SelectedIndex = 1 Then
            Dim i As Integer = 0
            Dim sFormula As String = ""
            ' The Then checks below run in a fixed order and each can overwrite comboThenType. If
            ' several Then parts are set, the last one that matches wins, in this order: field 1,
            ' formula 3 or 5, total 2, value 0, static 4.
            Dim myLFormu As frmReports2.Formula = myDocFormula.Statement.Conditions(FormulaDetailIndex)
            ' Joins the text of each operation with nothing in between, so the calculation box
            ' shows the operations exactly as GetOperationText renders them.
            For i = 0 To myLFormu.Operations.Count - 1
                sFormula = sFormula & frmReports2.GetOperationText(myLFormu.Operations(i))
            Next
            '   Populate Then info
            If Not myLFormu.sThen.ifField.Name Is Nothing Then
                txtThenValue.Text = myLFormu.sThen.ifField.Name
                comboThenType.SelectedIndex = 1
            End If
            If myLFormu.sThen.ifFormula <> 0 Then
                comboThenType.SelectedIndex = 3
                Dim i2 As Integer = 0
                Dim blnF As Boolean = False

                ' Linear search by ID that stops at the first match. If no formula has that ID,
                ' the type stays at 3 and no name is filled in.
                Do While i2 < myMum.arrFormulae.Count And blnF = False
                    Dim myDocF As frmReports2.DocFormula = myMum.arrFormulae(i2)
                    If myDocF.ID = myLFormu.sThen.ifFormula Then
                        Dim myD2 As frmReports2.DocFormula = myMum.arrFormulae(i2)

                        ' A visible formula is chosen from comboThenValue with type 3. A hidden
                        ' one is shown in bttnEditCalcFormula with type 5. Either way the name is
                        ' the statement name, or the formula name when the statement has none.
                        If myD2.Visible Then
                            comboThenType.SelectedIndex = 3

                            blnF = True
                            '   Now search for docformula record and populate
                            Dim dform As frmReports2.DocFormula = myMum.arrFormulae(i2)
                            If Not dform.Statement.StatementName Is Nothing Then
                                comboThenValue.EditValue = myMum.arrFormulae(i2).Statement.StatementName
                            Else
                                comboThenValue.EditValue = myMum.arrFormulae(i2).Formula.FormulaName
                            End If
                        Else
                            comboThenType.SelectedIndex = 5
                            blnF = True
                            Dim dform As frmReports2.DocFormula = myMum.arrFormulae(i2)
                            If Not dform.Statement.StatementName Is Nothing Then
                                bttnEditCalcFormula.EditValue = myMum.arrFormulae(i2).Statement.StatementName
                            Else
                                bttnEditCalcFormula.EditValue = myMum.arrFormulae(i2).Formula.FormulaName
                            End If
                        End If

                    End If

                    i2 = i2 + 1
                Loop
            End If
            If myLFormu.sThen.ifTotal.iFieldID <> 0 Then
                ' Totals are shown as Type(name), using the field name when a field ID is set and
                ' otherwise the formula name, for example Sum(Amount).
                comboThenValue.EditValue = myLFormu.sThen.ifTotal.Type & "(" & myLFormu.sThen.ifTotal.FrField & ")"
                comboThenType.SelectedIndex = 2
            ElseIf myLFormu.sThen.ifTotal.iFormulaID <> 0 Then
                comboThenValue.EditValue = myLFormu.sThen.ifTotal.Type & "(" & myLFormu.sThen.ifTotal.FormulaName & ")"
                comboThenType.SelectedIndex = 2
            End If
            If Not myLFormu.sThen.ifValue Is Nothing Then
                txtThenValue.Text = myLFormu.sThen.ifValue
                comboThenType.SelectedIndex = 0
            End If
            If myLFormu.sThen.ifStatic.ID <> 0 Then
                comboThenType.SelectedIndex = 4
                comboThenValue.EditValue = myLFormu.sThen.ifStatic.Name
            End If

            '   Populate Calc Formula
            txtCalc.Text = sFormula
            newFormula = myLFormu
            ' Stores the loaded condition back at the same index, so the list entry and newFormula
            ' start out as the same formula.
            myDocFormula.Statement.Conditions(FormulaDetailIndex) = myLFormu

            '   Show If Stuff
            pnlIf.Visible = True
            ' The calculation part of the If panel is shown only when the form is not in
            ' total-calculation mode.
            If Not blnTotalCalc Then
                pnlCalcIf.Visible = True
            End If
            bttnPopupSave.Visible = True
        Else
            '   Populate Calc Formula
            Dim i2 As Integer = 0
            Dim sFormula As String = ""
            Dim myLFormu As frmReports2.Formula = myDocFormula.Formula

            For i2 = 0 To myLFormu.Operations.Count - 1
                sFormula = sFormula & frmReports2.GetOperationText(myLFormu.Operations(i2))
            Next

            txtCalc.Text = sFormula
            newFormula = myLFormu

            '   Hide if Stuff
            pnlIf.Visible = False
            pnlCalcIf.Visible = False
            bttnPopupSave.Visible = False
            myDocFormula.Formula = myLFormu

        End If


    End Sub

    Private Sub bttnPopupCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnPopupCancel.Click
        PopupContainerControl1.Hide()
        gridFormulaDetail.Enabled = True
        bttnEditCalcFormula.Text = ""
        bttnFormTxt.Text = ""
    End Sub

    ''' <summary>
    ''' The first condition gets only a blank row. Each later one first appends an "Else" row, so
    ''' the table alternates condition, Else, condition. A blank condition with its own operations
    ''' list is added to the statement to keep it in step with the rows.
    ''' </summary>
    Private Sub bttnAddConditon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAddConditon.Click
        Try
            If gridviewFormulaDetail.RowCount > 0 Then
                Dim drNew1 As DataRow = myFormulaDetailTable.NewRow
                drNew1("Detail") = "Else"
                myFormulaDetailTable.Rows.Add(drNew1)
            End If
            Dim drNew As DataRow = myFormulaDetailTable.NewRow

            Dim newState As frmReports2.IfStatement = myDocFormula.Statement
            Dim newFormula As frmReports2.Formula
            newFormula.Operations = New ArrayList
            newState.Conditions.Add(newFormula)
            myDocFormula.Statement = newState
            myFormulaDetailTable.Rows.Add(drNew)
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error adding the condition.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Removes a condition and the "Else" row that belongs with it. With rows [cond0, Else, cond1]
    ''' and focus on row 2, row 1 is removed twice, leaving [cond0]. With focus on row 0, row 0 goes
    ''' first and then the Else that slides up into row 0 goes too.
    ''' </summary>
    Private Sub bttnRemoveCondition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveCondition.Click
        If FormulaDetailIndex() >= 0 Then
            newStatement.Conditions.RemoveAt(FormulaDetailIndex)
            Dim i As Integer = gridviewFormulaDetail.FocusedRowHandle
            If i = 0 Then
                myFormulaDetailTable.Rows.RemoveAt(0)
                If gridviewFormulaDetail.RowCount > 1 Then
                    myFormulaDetailTable.Rows.RemoveAt(0)
                End If
            Else
                If gridviewFormulaDetail.RowCount > 1 Then
                    myFormulaDetailTable.Rows.RemoveAt(i - 1)
                    myFormulaDetailTable.Rows.RemoveAt(i - 1)
                Else
                    myFormulaDetailTable.Rows.RemoveAt(i)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the Then target from the type combo, rebuilds the condition's display text, and
    ''' writes both to the focused grid row and to newStatement at FormulaDetailIndex. Then it
    ''' clears the popup for the next edit.
    ''' </summary>
    Private Sub bttnPopupSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnPopupSave.Click
        Dim blnOK As Boolean = True
        Dim sThen As New frmReports2.ifThen
        '   Assign values to then formula
        If Not blnTotalCalc Then
            ' The match is on the combo's visible text, so these case labels must equal the combo
            ' items exactly. A type with no matching case leaves the Then target empty.
            Select Case comboThenType.Text
                Case "Defined Value"
                    sThen.ifValue = txtThenValue.Text
                    newFormula.sText = newFormula.sText & txtThenValue.Text
                Case "Field"
                    Dim sField As New frmReports2.Field
                    ' ItemIndex and SelectedIndex address rows by position, so each combo's items
                    ' must be listed in the same order as its source table or list. An index of -1
                    ' throws, except here, where the field already on the condition is kept.
                    If lookupThenField.ItemIndex >= 0 Then
                        sField.ActName = myMum.myFieldTable.Rows(lookupThenField.ItemIndex)("sACTFIELD")
                        sField.Name = myMum.myFieldTable.Rows(lookupThenField.ItemIndex)("sFRFIELD")
                        sField.Table = myMum.myFieldTable.Rows(lookupThenField.ItemIndex)("sTABLE")
                    Else
                        sField = newFormula.sThen.ifField
                    End If
                    sThen.ifField = sField
                    newFormula.sText = newFormula.sText & sField.Name
                Case "Running Total"
                    ' Running totals, existing formulae and static values are picked by combo
                    ' SelectedIndex. Each combo must therefore list its items in the same order as
                    ' arrReportTotals, arrFormulaeView or myStaticTable.
                    Dim myTotal As frmReports2.ReportTotal = myMum.arrReportTotals(comboThenValue.SelectedIndex)
                    sThen.ifTotal = myTotal.rTotal

                    If Not sThen.ifTotal.iFieldID = 0 Then
                        newFormula.sText = newFormula.sText & sThen.ifTotal.Type & "(" & sThen.ifTotal.FrField & ")"
                    Else
                        newFormula.sText = newFormula.sText & sThen.ifTotal.Type & "(" & sThen.ifTotal.FormulaName & ")"
                    End If

                Case "Existing Formula"
                    Dim myDocF As frmReports2.DocFormula = myMum.arrFormulaeView(comboThenValue.SelectedIndex)
                    sThen.ifFormula = myDocF.ID
                Case "Static Value"
                    Dim sval As New s3GBCode.StaticValue
                    sval.Name = myMum.myStaticTable.Rows(comboThenValue.SelectedIndex)("sNAME")
                    sval.ID = myMum.myStaticTable.Rows(comboThenValue.SelectedIndex)("SYSREPORTSTATIC")
                    sThen.ifStatic = sval
                Case "Formula"
                    sThen.iTempFormula = newFormula.sThen.iTempFormula

            End Select
        Else : sThen.ifValue = "True"
        End If

        ' In total-calculation mode the Then target is always the value "True".
        If blnOK Then
            newFormula.sThen = sThen
            Dim iFor As Integer = 0
            Dim sFor As String = ""
            ' In total-calculation mode the text is only the joined operations, with no
            ' "If"/"Then" wrapper.
            If Not blnTotalCalc Then
                sFor = "If "
            End If

            For iFor = 0 To newFormula.Operations.Count - 1
                Dim myOp As frmReports2.Operation = newFormula.Operations(iFor)
                sFor = sFor & frmReports2.GetOperationText(myOp)
            Next
            If Not blnTotalCalc Then
                sFor = sFor & " Then "
                If Not newFormula.sThen.ifField.Name Is Nothing Then
                    sFor = sFor & newFormula.sThen.ifField.Name
                End If
                ' A Then formula edited in this session is looked up by iTempFormula in
                ' arrTempFormulae. Otherwise the saved ifFormula ID is looked up in
                ' myMum.arrFormulae. In both cases the first ID match supplies the name.
                If newFormula.blnFormulaThenMod Then
                    If Not newFormula.sThen.iTempFormula = 0 Then
                        Dim iFind As Integer = 0
                        Dim blnF As Boolean = False

                        Do While iFind < arrTempFormulae.Count And blnF = False
                            Dim myDocF As frmReports2.DocFormula = arrTempFormulae(iFind)
                            If myDocF.ID = newFormula.sThen.iTempFormula Then
                                Dim myD2 As frmReports2.DocFormula = arrTempFormulae(iFind)
                                If Not myD2.Statement.StatementName Is Nothing Then
                                    sFor = sFor & arrTempFormulae(iFind).Statement.StatementName
                                Else
                                    sFor = sFor & arrTempFormulae(iFind).Formula.FormulaName
                                End If
                                blnF = True
                            End If

                            iFind = iFind + 1
                        Loop
                    End If
                Else
                    If Not newFormula.sThen.ifFormula = 0 Then
                        '   Now search for docformula record and populate
                        Dim iFind As Integer = 0
                        Dim blnF As Boolean = False

                        Do While iFind < myMum.arrFormulae.Count And blnF = False
                            Dim myDocF As frmReports2.DocFormula = myMum.arrFormulae(iFind)
                            If myDocF.ID = newFormula.sThen.ifFormula Then
                                Dim myD2 As frmReports2.DocFormula = myMum.arrFormulae(iFind)
                                If Not myD2.Statement.StatementName Is Nothing Then
                                    sFor = sFor & myMum.arrFormulae(iFind).Statement.StatementName
                                Else
                                    sFor = sFor & myMum.arrFormulae(iFind).Formula.FormulaName
                                End If
                                blnF = True
                            End If

                            iFind = iFind + 1
                        Loop
                    End If
                End If
                ' Only one total is shown: the field form wins over the formula form, as in the
                ' loading code.
                If Not newFormula.sThen.ifTotal.iFieldID = 0 Then
                    sFor = sFor & newFormula.sThen.ifTotal.Type & "(" & newFormula.sThen.ifTotal.FrField & ")"
                ElseIf Not newFormula.sThen.ifTotal.iFormulaID = 0 Then
                    sFor = sFor & newFormula.sThen.ifTotal.Type & "(" & newFormula.sThen.ifTotal.FormulaName & ")"
                End If
                If Not newFormula.sThen.ifValue Is Nothing Then
                    sFor = sFor & newFormula.sThen.ifValue
                End If
                If Not newFormula.sThen.ifStatic.ID = 0 Then
                    sFor = sFor & newFormula.sThen.ifStatic.Name
                End If
            End If
            ' For example, operations rendering as "A > 1" with the value 5 give "If A > 1 Then
            ' 5". This string replaces any text appended to sText in the cases above.
            newFormula.sText = sFor
            '   Update formula detail datatable
            myFormulaDetailTable.Rows(gridviewFormulaDetail.FocusedRowHandle)("Detail") = sFor

            '   Update Document Formula
            Dim newState As frmReports2.IfStatement = newStatement
            ' Writes back into newStatement, the same statement that Remove Condition edits.
            newState.Conditions(FormulaDetailIndex) = newFormula

            '   Clear Controls
            txtCalc.Text = ""
            lookupThenField.ItemIndex = -1
            txtThenValue.Text = ""
            comboThenValue.Text = ""
            ' A fresh formula with an empty operations list and the Then-modified flag cleared is
            ' ready for the next popup use.
            newFormula = New frmReports2.Formula
            newFormula.Operations = New ArrayList
            newFormula.blnFormulaThenMod = False
        End If

        bttnEditCalcFormula.Text = ""
        bttnFormTxt.Text = ""
        PopupContainerControl1.Hide()
        gridFormulaDetail.Enabled = True
    End Sub

    ''' <summary>
    ''' Appends one bracket operation to the formula being edited. Comparing sender with
    ''' bttnCalcLBracket picks a left bracket, and any other sender gives a right bracket.
    ''' </summary>
    Private Sub bttnCalcRBracket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCalcRBracket.Click
        '   Create new operator
        Dim newOper As New frmReports2.Operation

        '   Get Formula
        Dim newFormula As frmReports2.Formula
        ' Outside a new formula, the target is the document's plain calculation in radio mode 0,
        ' or else the condition at FormulaDetailIndex. A new formula edits Me.newFormula instead.
        If Not blnNewFormula Then
            If radiogroupFormula.SelectedIndex = 0 Then
                newFormula = myDocFormula.Formula
            Else
                newFormula = myDocFormula.Statement.Conditions(FormulaDetailIndex)
            End If

        Else : newFormula = Me.newFormula
        End If

        If sender Is bttnCalcLBracket Then
            newOper.LBracket = True
        Else : newOper.RBracket = True
        End If

        ' CheckPoint runs before the operation is added.
        CheckPoint()
        newFormula.Operations.Add(newOper)
        ' The button's own caption is appended to the calculation box, so the caption must read as
        ' the bracket it adds.
        txtCalc.Text = txtCalc.Text + sender.text

        '   Update the docformula
        If radiogroupFormula.SelectedIndex = 0 Then
            myDocFormula.Formula = newFormula
        Else : myDocFormula.Statement.Conditions(FormulaDetailIndex) = newFormula
        End If
    End Sub

    ''' <summary>
    ''' Help topic is the hovered control's text. If reading it throws or it is empty, the topic
    ''' falls back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sHelp As String
        Try
            sHelp = sender.text
        Catch ex As Exception
            sHelp = "Help"
        End Try
        If sHelp = "" Then sHelp = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, sHelp, Nothing)
    End Sub
    ''' <summary>
    ''' Depth first: child controls get their handler before their parent. Failures to attach are
    ''' ignored so one control cannot stop the walk.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)

        For Each ctrl As System.Windows.Forms.Control In ParentCont.Controls
            If ctrl.Controls.Count > 0 Then
                ItterateControls(ctrl)
            End If
            Try
                AddHandler ctrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Runs once on load, so only controls present at that point get hover help.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

#End Region

End Class
