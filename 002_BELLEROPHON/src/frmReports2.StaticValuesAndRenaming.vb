' Builds readable text for report formulas and If/Then/Else statements, and handles the formula
' editor's static-value and renaming controls on the reports form. GetDocFormulaText walks a
' formula's operations or a statement's conditions and calls GetOperationText for each operation,
' resolving formula references by ID in arrFormulae or in a passed list. Static values are kept in
' step by index across myStaticTable rows, the gridStatic grid bound to it and the comboCalcStatic
' items; the add, remove and rename handlers change them together and rely on those indexes
' matching. Renaming a static value or a formula also rewrites the copies of that name held inside
' stored formulas, and renaming a formula also updates its result column and its view and master
' tables. DisableTabsForFormula switches off the other tab pages so that only the report edit page
' and its formulae page stay enabled.
Imports System.Math
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraReports

Imports System.String

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns the display text for a DocFormula. When blnStatement is False, only
    ''' Formula.Operations are rendered. Otherwise each condition of Statement becomes "If ... Then
    ''' ...", and blnElse adds the Else part. myTempArray is searched instead of arrFormulae only
    ''' for a condition whose blnFormulaThenMod is set. Nothing is trimmed, and an empty formula
    ''' yields an empty string.
    ''' </summary>
    Public Function GetDocFormulaText(ByVal tDocFormula As DocFormula, ByVal blnStatement As Boolean, ByVal blnElse As Boolean, ByVal myTempArray As ArrayList) As String
        Dim sDocFormula As String = ""
        Dim iAloop, iBloop As Integer

        iAloop = 0
        iBloop = 0

        If blnStatement = False Then
            With tDocFormula.Formula
                For iAloop = 0 To .Operations.Count - 1
                    sDocFormula = sDocFormula & GetOperationText(.Operations(iAloop))
                    ' A space goes after an operation only when its index is above 0 and below
                    ' Count-2. With five operations (0 to 4), spaces follow indexes 1 and 2 only;
                    ' the text of other adjacent operations is joined directly.
                    If iAloop > 0 And iAloop < .Operations.Count - 2 Then sDocFormula = sDocFormula & " "
                Next
            End With
        Else
            With tDocFormula.Statement
                ' Conditions are appended one after another, with no separator between one
                ' condition's Then part and the next "If ".
                For iAloop = 0 To .Conditions.Count - 1
                    With CType(.Conditions(iAloop), Formula)
                        sDocFormula = sDocFormula & "If "
                        For iBloop = 0 To .Operations.Count - 1
                            sDocFormula = sDocFormula & GetOperationText(.Operations(iBloop))
                            If iBloop > 0 And iBloop < .Operations.Count - 2 Then sDocFormula = sDocFormula & " "
                        Next
                        sDocFormula = sDocFormula & " Then "

                        ' The Then part appends whichever targets are set, in the fixed order
                        ' field, formula, total, literal value, static value.
                        If Not .sThen.ifField.Name Is Nothing Then
                            sDocFormula = sDocFormula & .sThen.ifField.Name
                        End If

                        ' blnFormulaThenMod selects where the Then formula reference is resolved:
                        ' iTempFormula is looked up in myTempArray, otherwise ifFormula is looked
                        ' up in arrFormulae. An ID of 0 means there is no reference and skips the
                        ' search.
                        If .blnFormulaThenMod Then
                            If Not .sThen.iTempFormula = 0 Then
                                Dim iLoop As Integer = 0
                                Dim blnDone As Boolean = False
                                Dim myTempDoc As DocFormula
                                Dim myInnerTempDoc As DocFormula
                                ' A linear search that stops at the first entry whose ID matches;
                                ' if none matches, nothing is appended. The statement name is
                                ' preferred, and the formula name is used when StatementName is
                                ' Nothing.
                                While iLoop < myTempArray.Count And blnDone = False
                                    myTempDoc = myTempArray(iLoop)
                                    If myTempDoc.ID = .sThen.iTempFormula Then
                                        myInnerTempDoc = CType(myTempArray(iLoop), DocFormula)
                                        If Not myInnerTempDoc.Statement.StatementName Is Nothing Then
                                            sDocFormula = sDocFormula & CType(myTempArray(iLoop), DocFormula).Statement.StatementName
                                        Else
                                            sDocFormula = sDocFormula & CType(myTempArray(iLoop), DocFormula).Formula.FormulaName
                                        End If
                                        blnDone = True
                                    End If
                                    iLoop = iLoop + 1
                                End While
                            End If
                        Else
                            If Not .sThen.ifFormula = 0 Then
                                Dim iLoop As Integer = 0
                                Dim blnDone As Boolean = False
                                Dim myTempDoc As DocFormula
                                Dim myInnerTempDoc As DocFormula
                                While iLoop < arrFormulae.Count And blnDone = False
                                    myTempDoc = arrFormulae(iLoop)
                                    If myTempDoc.ID = .sThen.ifFormula Then
                                        myInnerTempDoc = CType(arrFormulae(iLoop), DocFormula)
                                        If Not myInnerTempDoc.Statement.StatementName Is Nothing Then
                                            sDocFormula = sDocFormula & CType(arrFormulae(iLoop), DocFormula).Statement.StatementName
                                        Else
                                            sDocFormula = sDocFormula & CType(arrFormulae(iLoop), DocFormula).Formula.FormulaName
                                        End If
                                        blnDone = True
                                    End If
                                    iLoop = iLoop + 1
                                End While
                            End If
                        End If

                        ' A total over a field wins over a total over a formula. With iFieldID 7
                        ' and iFormulaID 3, only Type(FrField) is written.
                        If Not .sThen.ifTotal.iFieldID = 0 Then
                            sDocFormula = sDocFormula & .sThen.ifTotal.Type & "(" & .sThen.ifTotal.FrField & ")"
                        Else
                            If Not .sThen.ifTotal.iFormulaID = 0 Then
                                sDocFormula = sDocFormula & .sThen.ifTotal.Type & "(" & .sThen.ifTotal.FormulaName & ")"
                            End If
                        End If

                        If Not .sThen.ifValue Is Nothing Then
                            sDocFormula = sDocFormula & .sThen.ifValue
                        End If

                        If Not .sThen.ifStatic.ID = 0 Then
                            sDocFormula = sDocFormula & .sThen.ifStatic.Name
                        End If

                    End With
                Next
                If blnElse = True Then
                    ' The Else part follows the same target order as Then, but it always resolves
                    ' formula references in arrFormulae and never in myTempArray.
                    sDocFormula = sDocFormula & " Else "
                    If Not .sElse.ifField.ActName Is Nothing Then
                        sDocFormula = sDocFormula & .sElse.ifField.Name
                    End If
                    If Not .sElse.ifFormula = 0 Then
                        Dim iLoop As Integer = 0
                        Dim blnDone As Boolean = False
                        Dim myTempDoc As DocFormula
                        Dim myInnerTempDoc As DocFormula

                        ' As in the Then search, the first matching ID ends the loop; the flag is
                        ' set in both name branches.
                        While iLoop < arrFormulae.Count And blnDone = False
                            myTempDoc = arrFormulae(iLoop)
                            If myTempDoc.ID = .sElse.ifFormula Then
                                myInnerTempDoc = CType(arrFormulae(iLoop), DocFormula)
                                If Not myInnerTempDoc.Statement.StatementName Is Nothing Then
                                    sDocFormula = sDocFormula & CType(arrFormulae(iLoop), DocFormula).Statement.StatementName
                                    blnDone = True
                                Else
                                    sDocFormula = sDocFormula & CType(arrFormulae(iLoop), DocFormula).Formula.FormulaName
                                    blnDone = True
                                End If
                            End If
                            iLoop = iLoop + 1
                        End While

                    End If
                    ' Unlike the Then part, the field total and the formula total are tested
                    ' separately here, so both are appended when both IDs are non-zero.
                    If Not .sElse.ifTotal.iFieldID = 0 Then
                        sDocFormula = sDocFormula & .sElse.ifTotal.Type & "(" & .sElse.ifTotal.FrField & ")"
                    End If

                    If Not .sElse.ifTotal.iFormulaID = 0 Then
                        sDocFormula = sDocFormula & .sElse.ifTotal.Type & "(" & .sElse.ifTotal.FormulaName & ")"
                    End If

                    If Not .sElse.ifValue Is Nothing Then
                        sDocFormula = sDocFormula & .sElse.ifValue
                    End If

                    If Not .sElse.ifStatic.ID = 0 Then
                        sDocFormula = sDocFormula & .sElse.ifStatic.Name
                    End If
                End If
            End With
        End If
        Return sDocFormula
    End Function

    ''' <summary>
    ''' Builds one operation's text by concatenating the parts that are set, in the order left
    ''' bracket, m, formula name, statement name, number, text, static value, total, field, right
    ''' bracket. For example, an operation with LBracket True and Field.Name "Qty" gives "(Qty".
    ''' </summary>
    Public Function GetOperationText(ByVal tOp As Operation) As String
        Dim sOP As String = ""
        With tOp
            If .LBracket = True Then sOP = sOP & "("
            If Not .m Is Nothing Then sOP = sOP & .m
            If Not .myFormula.Formula.FormulaName Is Nothing Then
                sOP = sOP & .myFormula.Formula.FormulaName
            End If
            If Not .myFormula.Statement.StatementName Is Nothing Then
                sOP = sOP & .myFormula.Statement.StatementName
            End If
            If Not .Number Is Nothing Then sOP = sOP & .Number
            If Not .Text Is Nothing Then sOP = sOP & .Text
            If Not .opStaticValue.ID = 0 Then sOP = sOP & .opStaticValue.Name
            ' For a total, FrField is preferred, and FormulaName is used only when FrField is
            ' Nothing; either way the result has the form Type(name).
            If Not .Total.FrField Is Nothing Or Not .Total.FormulaName Is Nothing Then
                If Not .Total.FrField Is Nothing Then
                    sOP = sOP & .Total.Type & "(" & .Total.FrField & ")"
                Else
                    sOP = sOP & .Total.Type & "(" & .Total.FormulaName & ")"
                End If
            End If
            If Not .Field.Name Is Nothing Then sOP = sOP & .Field.Name
            If .RBracket = True Then sOP = sOP & ")"

        End With
        Return sOP
    End Function


    Private Sub PanelControl3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelControl3.Paint

    End Sub

    ''' <summary>
    ''' Adds the chosen static value to newFormula and echoes its name into txtCalc. The combo's
    ''' SelectedIndex is used directly as a row index into myStaticTable, so the combo items must
    ''' stay in the same order as the table rows.
    ''' </summary>
    Private Sub comboCalcStatic_Closed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles comboCalcStatic.Closed
        If Not comboCalcStatic.SelectedIndex < 0 Then
            ' An empty formula accepts a static value as its first operation.
            If newFormula.Operations.Count = 0 Then
                Dim tOp As New Operation
                Dim tSVal As New StaticValue
                tSVal.ID = myStaticTable.Rows(comboCalcStatic.SelectedIndex).Item("SYSREPORTSTATIC")
                tSVal.Name = myStaticTable.Rows(comboCalcStatic.SelectedIndex).Item("sNAME")
                tOp.opStaticValue = tSVal
                newFormula.Operations.Add(tOp)

                CheckPoint()
                txtCalc.Text = txtCalc.Text & tSVal.Name
            Else
                Dim tOp As Operation = CType(newFormula.Operations(newFormula.Operations.Count - 1), Operation)
                ' The last operation can take the value in place only when it carries m or a
                ' Condition and has no operand yet: no static value, field, formula, statement,
                ' number, total or text.
                If (Not tOp.m Is Nothing Or Not tOp.Condition Is Nothing) And tOp.opStaticValue.ID = 0 And tOp.Field.ActName Is Nothing And tOp.myFormula.Formula.FormulaName Is Nothing And tOp.myFormula.Statement.StatementName Is Nothing And tOp.Number = Nothing And tOp.Total.iFieldID = 0 And tOp.Total.iFormulaID = 0 And tOp.Text Is Nothing Then
                    Dim tSVal As New StaticValue
                    tSVal.ID = myStaticTable.Rows(comboCalcStatic.SelectedIndex).Item("SYSREPORTSTATIC")
                    tSVal.Name = myStaticTable.Rows(comboCalcStatic.SelectedIndex).Item("sNAME")
                    tOp.opStaticValue = tSVal
                    ' The edited operation is assigned back at the last index so the list holds
                    ' the updated value.
                    newFormula.Operations(newFormula.Operations.Count - 1) = tOp
                    CheckPoint()
                    txtCalc.Text = txtCalc.Text & tSVal.Name
                Else
                    ' When the last operation already has an operand, a new operation is appended
                    ' only if that operation carries a bracket. Otherwise the selection is ignored
                    ' and nothing is added.
                    If tOp.LBracket Or tOp.RBracket Then
                        Dim t2Op As New Operation
                        Dim tSVal As New StaticValue
                        tSVal.ID = myStaticTable.Rows(comboCalcStatic.SelectedIndex).Item("SYSREPORTSTATIC")
                        tSVal.Name = myStaticTable.Rows(comboCalcStatic.SelectedIndex).Item("sNAME")
                        t2Op.opStaticValue = tSVal
                        newFormula.Operations.Add(t2Op)
                        CheckPoint()
                        txtCalc.Text = txtCalc.Text & tSVal.Name
                    End If
                End If
            End If
        End If
        ' The editor is cleared after every close, including ignored selections, which leaves the
        ' combo empty for the next pick.
        comboCalcStatic.EditValue = Nothing
    End Sub

    Private Sub bttnEditAddStatic_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditAddStatic.ButtonClick
        AddStaticValue()
    End Sub
    ''' <summary>
    ''' Adds the name typed in bttnEditAddStatic as a new row of myStaticTable, rejecting blank
    ''' names and names already present in sNAME. Any exception, including a failed conversion of
    ''' the report tag, ends in a single error message.
    ''' </summary>
    Private Sub AddStaticValue()
        Try
            If bttnEditAddStatic.EditValue <> "" Then
                Dim blnExists As Boolean = False
                ' iAloop is a form-level counter rather than a local, and it is shared with the
                ' other loops that use it.
                iAloop = 0
                While iAloop < myStaticTable.Rows.Count And blnExists = False
                    If myStaticTable.Rows(iAloop).Item("sNAME") = bttnEditAddStatic.EditValue Then
                        blnExists = True
                    End If
                    iAloop = iAloop + 1
                End While
                If blnExists = False Then
                    Dim myNewRow As DataRow
                    myNewRow = myStaticTable.NewRow
                    ' The new ID comes from GetNewSeed(myDad). SYSREPORTS takes the part of
                    ' myReport.Tag before the first comma as a Double; for example, a tag of
                    ' "15,Sales" gives 15.
                    myNewRow("SYSREPORTSTATIC") = GetNewSeed(myDad)
                    myNewRow("sNAME") = bttnEditAddStatic.EditValue
                    myNewRow("SYSREPORTS") = CDbl(Strings.Split(myReport.Tag, ",")(0))
                    myStaticTable.Rows.Add(myNewRow)
                    gridStatic.DataSource = myStaticTable
                    ' The table row and the combo item are both appended at the end, which keeps
                    ' the combo index equal to the table row index that comboCalcStatic_Closed
                    ' relies on.
                    comboCalcStatic.Properties.Items.Add(bttnEditAddStatic.EditValue)
                Else
                    cMsgBoxOK("OK", "A value already exists with that name.", "Error", False, False)
                End If
            Else
                cMsgBoxOK("OK", "Please enter a name for the static value.", "Error", False, False)
            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error adding the static value.", "Error", False, False)
        End Try
    End Sub

    Private Sub bttnEditAddStatic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bttnEditAddStatic.KeyDown
        If e.KeyCode = Keys.Enter Then
            AddStaticValue()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the focused static value after confirmation, and only proceeds when cMsgBox returns
    ''' 1. The grid's focused row handle is used as the index into both the combo items and the
    ''' table rows, so all three must be in the same order. Formulas in arrFormulae that use the
    ''' value are not changed here.
    ''' </summary>
    Private Sub bttnRemoveStatic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveStatic.Click
        Try
            If gridviewStatic.FocusedRowHandle >= 0 Then
                If cMsgBox("Yes", "No", "This will permanently remove the selected value, continue?", "Remove Static Value", False, False) = 1 Then
                    comboCalcStatic.Properties.Items.RemoveAt(gridviewStatic.FocusedRowHandle)
                    myStaticTable.Rows.RemoveAt(gridviewStatic.FocusedRowHandle)
                    gridStatic.DataSource = myStaticTable
                End If
            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error removing the static value", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Renames the focused static value in the combo and the table, then updates the stored name in
    ''' each formula of arrFormulae whose operations or Then/Else targets carry iStaticID. The combo
    ''' item and table row are picked by the grid's focused row, while formulas are matched by ID.
    ''' </summary>
    Private Sub RenameStaticValue(ByVal iStaticID As Long, ByVal sNewName As String)
        Try
            comboCalcStatic.Properties.Items(gridviewStatic.FocusedRowHandle) = sNewName
            myStaticTable.Rows(gridviewStatic.FocusedRowHandle).Item("sNAME") = sNewName
            Dim iLoop As Integer = 0
            Dim iOpLoop As Integer = 0
            For iAloop = 0 To arrFormulae.Count - 1
                Dim tDoc As DocFormula = CType(arrFormulae(iAloop), DocFormula)
                With tDoc
                    ' A DocFormula with a FormulaName is treated as a plain formula. Any other is
                    ' treated as a statement, where its conditions' operations, each Then static
                    ' and the Else static are checked.
                    If Not .Formula.FormulaName Is Nothing Then
                        With .Formula
                            For iLoop = 0 To .Operations.Count - 1
                                Dim tOp As Operation = CType(.Operations(iLoop), Operation)
                                With tOp
                                    If .opStaticValue.ID = iStaticID Then .opStaticValue.Name = sNewName
                                End With
                                ' Each edited element is assigned back at its index at every level
                                ' (operation, condition, DocFormula), so the renamed value ends up
                                ' stored in the lists.
                                .Operations(iLoop) = tOp
                            Next
                        End With
                    Else
                        With .Statement
                            For iOpLoop = 0 To .Conditions.Count - 1
                                Dim tCond As Formula = CType(.Conditions(iOpLoop), Formula)
                                With tCond
                                    For iLoop = 0 To .Operations.Count - 1
                                        Dim tOp As Operation = CType(.Operations(iLoop), Operation)
                                        With tOp
                                            If .opStaticValue.ID = iStaticID Then .opStaticValue.Name = sNewName
                                        End With
                                        .Operations(iLoop) = tOp
                                    Next
                                    If .sThen.ifStatic.ID = iStaticID Then .sThen.ifStatic.Name = sNewName
                                End With
                                .Conditions(iOpLoop) = tCond
                            Next
                            If .sElse.ifStatic.ID = iStaticID Then .sElse.ifStatic.Name = sNewName
                        End With
                    End If
                End With
                arrFormulae(iAloop) = tDoc
            Next
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error renaming the static value", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' A rename is attempted only with a focused row and a non-blank name. The ID passed along is
    ''' read from the focused row's SYSREPORTSTATIC column.
    ''' </summary>
    Private Sub bttnEditRenameStatic_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditRenameStatic.ButtonClick
        If gridviewStatic.FocusedRowHandle >= 0 Then
            If bttnEditRenameStatic.EditValue <> "" Then
                RenameStaticValue(myStaticTable.Rows(gridviewStatic.FocusedRowHandle).Item("SYSREPORTSTATIC"), bttnEditRenameStatic.EditValue)
            Else
                cMsgBoxOK("OK", "Please enter a new name for the selected static value", "Error", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter in the rename editor runs the same checks as the button.
    ''' </summary>
    Private Sub bttnEditRenameStatic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bttnEditRenameStatic.KeyDown
        If e.KeyCode = Keys.Enter Then
            If gridviewStatic.FocusedRowHandle >= 0 Then
                If bttnEditRenameStatic.EditValue <> "" Then
                    RenameStaticValue(myStaticTable.Rows(gridviewStatic.FocusedRowHandle).Item("SYSREPORTSTATIC"), bttnEditRenameStatic.EditValue)
                Else
                    cMsgBoxOK("OK", "Please enter a new name for the selected static value", "Error", False, False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Renames the formula focused in gridviewFormulae wherever its name is kept: the result column
    ''' of myReportFormulas, the view and master formula tables, the comboCalcFormulae items,
    ''' arrFormulaeView and arrFormulae. The old name is read before anything changes, because the
    ''' column and combo steps find their targets by that old name.
    ''' </summary>
    Private Sub RenameFormula()
        Try
            If gridviewFormulae.FocusedRowHandle >= 0 Then
                Dim sNewName As String = bttnEditRenameFormula.EditValue
                If sNewName <> "" Then
                    Dim tDoc As DocFormula = CType(arrFormulaeView(gridviewFormulae.FocusedRowHandle), DocFormula)
                    Dim iLoop As Integer = 0
                    Dim sORig As String = ""
                    ' The name comes from Formula first, and from Statement when FormulaName is
                    ' Nothing. If both are Nothing, sORig stays empty.
                    If Not tDoc.Formula.FormulaName Is Nothing Then
                        sORig = tDoc.Formula.FormulaName
                    Else
                        If Not tDoc.Statement.StatementName Is Nothing Then
                            sORig = tDoc.Statement.StatementName
                        End If
                    End If

                    ' Result columns carry the formula name with a leading "*", so "*Margin"
                    ' becomes "*NewMargin". Every matching column is renamed, and its caption is
                    ' changed too.
                    For iLoop = 0 To myReportFormulas.Columns.Count - 1
                        If myReportFormulas.Columns(iLoop).ColumnName = "*" & sORig Then
                            myReportFormulas.Columns(iLoop).ColumnName = "*" & sNewName
                            myReportFormulas.Columns(iLoop).Caption = "*" & sNewName
                        End If
                    Next

                    myFormulaViewTable.Rows(gridviewFormulae.FocusedRowHandle).Item("Formula") = sNewName

                    Dim blnDone As Boolean = False
                    iLoop = 0
                    ' The view table row is matched to the master myFormulaTable by the ID column,
                    ' stopping at the first match.
                    While blnDone = False And iLoop < myFormulaTable.Rows.Count
                        If myFormulaTable.Rows(iLoop).Item("ID") = myFormulaViewTable.Rows(gridviewFormulae.FocusedRowHandle).Item("ID") Then
                            myFormulaTable.Rows(iLoop).Item("Formula") = myFormulaViewTable.Rows(gridviewFormulae.FocusedRowHandle).Item("Formula")
                            blnDone = True
                        End If
                        iLoop += 1
                    End While
                    blnDone = False
                    iLoop = 0
                    ' Only the first combo item equal to the old name is changed.
                    While blnDone = False And iLoop < comboCalcFormulae.Properties.Items.Count
                        If comboCalcFormulae.Properties.Items(iLoop) = sORig Then
                            comboCalcFormulae.Properties.Items(iLoop) = sNewName
                            blnDone = True
                        End If
                        iLoop = iLoop + 1
                    End While
                    If Not tDoc.Formula.FormulaName Is Nothing Then
                        tDoc.Formula.FormulaName = sNewName
                    Else
                        If Not tDoc.Statement.StatementName Is Nothing Then
                            tDoc.Statement.StatementName = sNewName
                        End If
                    End If
                    arrFormulaeView(gridviewFormulae.FocusedRowHandle) = tDoc
                    ' An ID of 0 skips the update of arrFormulae. The loop never sets blnDone, so
                    ' every entry with the same ID is renamed, not just the first.
                    If tDoc.ID <> 0 Then
                        iLoop = 0
                        blnDone = False
                        While iLoop < arrFormulae.Count And blnDone = False
                            Dim tArrDoc As DocFormula = CType(arrFormulae(iLoop), DocFormula)
                            With tArrDoc
                                If .ID = tDoc.ID Then
                                    If Not .Formula.FormulaName Is Nothing Then
                                        .Formula.FormulaName = sNewName
                                    Else
                                        If Not .Statement.StatementName Is Nothing Then
                                            .Statement.StatementName = sNewName
                                        End If
                                    End If
                                End If
                            End With
                            arrFormulae(iLoop) = tArrDoc
                            iLoop = iLoop + 1
                        End While
                    End If
                Else
                    cMsgBoxOK("OK", "The formula name cannot be blank.", "Error", False, False)
                End If
            End If

        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error renaming the formula.", "Error", False, False)
        End Try
    End Sub

    Private Sub bttnEditRenameFormula_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditRenameFormula.ButtonClick
        RenameFormula()
    End Sub

    ''' <summary>
    ''' Enter is caught on KeyUp here, while the static value editors use KeyDown.
    ''' </summary>
    Private Sub bttnEditRenameFormula_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bttnEditRenameFormula.KeyUp
        If e.KeyCode = Keys.Enter Then
            RenameFormula()
        End If
    End Sub

    ''' <summary>
    ''' Passing True disables every page of tabcontrolReports except tabpageReportEdit and every
    ''' page of tabControlEdit except tabPageFormulae. Passing False enables them all again. Pages
    ''' are matched by their Name property.
    ''' </summary>
    Private Sub DisableTabsForFormula(ByVal blnDisable As Boolean)
        Dim iLoop As Integer = 0

        For iLoop = 0 To tabcontrolReports.TabPages.Count - 1
            Dim myPage As DevExpress.XtraTab.XtraTabPage = tabcontrolReports.TabPages(iLoop)

            If Not myPage.Name = "tabpageReportEdit" Then
                myPage.PageEnabled = Not blnDisable
            End If
        Next
        For iLoop = 0 To tabControlEdit.TabPages.Count - 1
            Dim myPage As DevExpress.XtraTab.XtraTabPage = tabControlEdit.TabPages(iLoop)

            If Not myPage.Name = "tabPageFormulae" Then
                myPage.PageEnabled = Not blnDisable
            End If
        Next

    End Sub


End Class
