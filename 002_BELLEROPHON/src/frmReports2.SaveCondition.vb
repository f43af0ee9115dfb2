' Handles the popup that edits the Then part of one If condition in a report statement. The two
' comboThenType handlers show one input control for the chosen Then kind and fill comboThenValue
' from comboCalcTotal, comboCalcFormulae or myStaticTable. The save handler checks that a choice
' was made, builds an ifThen from it, and rebuilds the condition text from newFormula.Operations
' plus the Then target. It then writes that text to the focused detail grid row and stores
' newFormula in the statement's Conditions at FormulaDetailIndex. Form-level state shared across
' these steps includes newFormula, blnNewFormula, newStatement, FormulaDetailIndex and the formula
' and total arrays.
Option Explicit On 
Imports DevExpress.XtraBars
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports System.IO.Path
Imports System.Drawing.Color
Imports DevExpress.XtraCharts
Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form


    Private Sub bttnSaveCondition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnPopupSave.Click
        Dim myNewFormula As New Formula
        Dim myTotal As New ReportTotal
        Dim myFormula As New DocFormula
        Dim myifThen As New ifThen
        Dim myOp As New Operation
        Dim enabledFlag As Boolean = True
        Dim blnOK As Boolean
        Dim myStatement As IfStatement
        Try
            blnOK = True
            ' If no Then type is selected, SelectedItem is Nothing and ToString throws, so the
            ' Catch below shows the generic save error. "Defined Value" has no case here, so any
            ' text, even empty, passes.
            Select Case comboThenType.SelectedItem.ToString()
                Case "Running Total", "Existing Formula", "Static Value"
                    ' A SelectedIndex below zero means nothing was picked in the list, so the save
                    ' is refused.
                    If comboThenValue.SelectedIndex < 0 Then
                        blnOK = False
                    End If
                Case "Field"
                    If lookupThenField.ItemIndex < 0 Then
                        blnOK = False
                    End If
                Case "Formula"
                    ' For a Formula target, this handler only copies iTempFormula and ifFormula,
                    ' so one of them must already be nonzero on newFormula.sThen before the save.
                    If newFormula.sThen.iTempFormula = 0 And newFormula.sThen.ifFormula = 0 Then
                        blnOK = False
                    End If
            End Select
            If blnOK = True Then

                ' When an existing condition is being edited, work on the stored condition object
                ' in newStatement instead of the scratch newFormula.
                If blnNewFormula = False Then
                    newFormula = newStatement.Conditions(FormulaDetailIndex)
                End If
                ' This text is only provisional, because once the Then target is set it is
                ' overwritten with text rebuilt from Operations.
                newFormula.sText = "If" & txtCalc.Text & "Then"

                Select Case comboThenType.Text
                    Case "Defined Value"
                        myifThen.ifValue = txtThenValue.Text
                        newFormula.sText = newFormula.sText & txtThenValue.Text
                    Case "Field"


                        Dim myField As New Field
                        myField.ActName = myFieldTable.Rows(lookupThenField.ItemIndex).Item("sACTFIELD")
                        myField.Name = myFieldTable.Rows(lookupThenField.ItemIndex).Item("sFRFIELD")
                        myField.Table = myFieldTable.Rows(lookupThenField.ItemIndex).Item("sTABLE")
                        myifThen.ifField = myField
                        newFormula.sText = newFormula.sText & myField.Name
                    Case "Running Total"
                        ' comboThenValue is filled by copying comboCalcTotal in order, so this
                        ' relies on the same index picking the matching entry in arrReportTotals.
                        myTotal = arrReportTotals(comboThenValue.SelectedIndex)
                        myifThen.ifTotal = myTotal.rTotal
                        ' A total over a field shows its FrField, and any other total shows its
                        ' formula name. For example, Type "Sum" with FrField "Amount" gives
                        ' "Sum(Amount)".
                        If myifThen.ifTotal.iFieldID <> 0 Then
                            newFormula.sText = newFormula.sText & myifThen.ifTotal.Type & "(" & myifThen.ifTotal.FrField & ")"
                        Else
                            newFormula.sText = newFormula.sText & myifThen.ifTotal.Type & "(" & myifThen.ifTotal.FormulaName & ")"
                        End If
                    Case "Existing Formula"
                        ' Only the ID is kept here, and the display name is looked up later by
                        ' that ID in arrFormulae.
                        myFormula = arrFormulaeView(comboThenValue.SelectedIndex)
                        myifThen.ifFormula = myFormula.ID
                    Case "Static Value"
                        Dim myStatic As New StaticValue
                        ' comboThenValue holds myStaticTable names in row order, so SelectedIndex
                        ' is also the row index.
                        myStatic.ID = myStaticTable.Rows(comboThenValue.SelectedIndex)("SYSREPORTSTATIC")
                        myStatic.Name = myStaticTable.Rows(comboThenValue.SelectedIndex)("sNAME")
                        myifThen.ifStatic = myStatic
                        newFormula.sText = newFormula.sText & myStatic.Name
                    Case "Formula"
                        ' Copying both IDs keeps them when sThen is replaced by myifThen below.
                        myifThen.iTempFormula = newFormula.sThen.iTempFormula
                        myifThen.ifFormula = newFormula.sThen.ifFormula

                End Select

                If enabledFlag = True Then
                    ' This replaces the whole Then object, so the targets set for earlier types
                    ' are dropped and only the member filled above carries a value.
                    newFormula.sThen = myifThen
                    Dim i As Integer = 0
                    Dim strFormulaText As String = "If "
                    ' Rebuild the text as "If " followed by each operation's text from
                    ' GetOperationText in list order, then " Then " and the target. An empty
                    ' Operations list gives "If  Then " plus the target.
                    For i = 0 To newFormula.Operations.Count - 1
                        Dim myOperation As Operation = newFormula.Operations(i)
                        strFormulaText = strFormulaText & GetOperationText(myOperation)
                    Next
                    strFormulaText += " Then "
                    ' Each check below appends its target only when that member is set, so the
                    ' member filled by the chosen type supplies the target text.
                    If newFormula.sThen.ifField.Name Is Nothing = False Then
                        strFormulaText += newFormula.sThen.ifField.Name
                    End If
                    ' blnFormulaThenMod picks the list to search: arrTempFormulae by iTempFormula
                    ' when True, and arrFormulae by ifFormula otherwise.
                    If newFormula.blnFormulaThenMod = True Then
                        If newFormula.sThen.iTempFormula <> 0 Then
                            Dim i2 As Integer = 0
                            Dim bln As Boolean = False
                            ' The search stops at the first DocFormula whose ID matches. If none
                            ' matches, nothing is appended.
                            Do Until i2 >= arrTempFormulae.Count Or bln = True
                                Dim myCheck As DocFormula = arrTempFormulae(i2)
                                If myCheck.ID = newFormula.sThen.iTempFormula Then
                                    Dim myCheck2 As DocFormula = arrTempFormulae(i2)
                                    ' A statement name is shown when present, and the formula name
                                    ' is used otherwise.
                                    If myCheck2.Statement.StatementName Is Nothing = False Then
                                        strFormulaText += CType(arrTempFormulae(i2), DocFormula).Statement.StatementName
                                    Else
                                        strFormulaText += CType(arrTempFormulae(i2), DocFormula).Formula.FormulaName
                                    End If
                                    bln = True
                                End If
                                i2 += 1
                            Loop
                        End If
                    Else
                        If newFormula.sThen.ifFormula <> 0 Then
                            Dim bln As Boolean = False
                            i = 0
                            Do Until i >= arrFormulae.Count Or bln = True
                                Dim myCheck As DocFormula = arrFormulae(i)
                                If myCheck.ID = newFormula.sThen.ifFormula Then
                                    Dim myCheck2 As DocFormula = arrFormulae(i)
                                    ' This follows the same naming rule as the temp-formula search
                                    ' above.
                                    If myCheck2.Statement.StatementName Is Nothing = False Then
                                        strFormulaText += CType(arrFormulae(i), DocFormula).Statement.StatementName
                                    Else
                                        strFormulaText += CType(arrFormulae(i), DocFormula).Formula.FormulaName
                                    End If
                                    bln = True
                                End If
                                i += 1
                            Loop
                        End If
                    End If


                    ' A field total takes precedence. A total counts as set only when iFieldID or
                    ' iFormulaID is nonzero.
                    If newFormula.sThen.ifTotal.iFieldID <> 0 Then
                        strFormulaText += newFormula.sThen.ifTotal.Type & "(" & newFormula.sThen.ifTotal.FrField & ")"
                    ElseIf newFormula.sThen.ifTotal.iFormulaID <> 0 Then
                        strFormulaText += newFormula.sThen.ifTotal.Type & "(" & newFormula.sThen.ifTotal.FormulaName & ")"
                    End If
                    If newFormula.sThen.ifValue Is Nothing = False Then
                        strFormulaText += newFormula.sThen.ifValue
                    End If
                    ' A static ID of zero means no static value was chosen.
                    If newFormula.sThen.ifStatic.ID <> 0 Then
                        strFormulaText += newFormula.sThen.ifStatic.Name
                    End If
                    newFormula.sText = strFormulaText
                    ' The grid row is located by FocusedRowHandle, so the focused row must be the
                    ' condition being edited.
                    myFormulaDetailTable.Rows(gridviewFormulaDetail.FocusedRowHandle).Item("Detail") = strFormulaText
                    ' A new formula's conditions live in newStatement. Otherwise the statement
                    ' comes from the formula focused in gridviewFormulae.
                    If blnNewFormula = True Then
                        myStatement = newStatement
                    Else
                        myFormula = arrFormulaeView(gridviewFormulae.FocusedRowHandle)
                        myStatement = myFormula.Statement
                    End If
                    ' Storing the object at FormulaDetailIndex replaces the condition that was
                    ' there.
                    myStatement.Conditions.Item(FormulaDetailIndex) = newFormula
                    ' Reset the inputs and start a fresh newFormula with an empty Operations list
                    ' and blnFormulaThenMod off, so the next condition does not inherit this one's
                    ' parts.
                    txtCalc.Text = ""
                    lookupThenField.ItemIndex = -1
                    txtThenValue.Text = ""
                    comboThenValue.Text = ""
                    newFormula = New Formula
                    newFormula.Operations = New ArrayList
                    newFormula.blnFormulaThenMod = False

                End If
                ' The popup closes and the detail grid is re-enabled only after validation passes.
                ' A refused formula leaves the popup open with its message.
                PopupContainerControl1.Hide()
                gridFormulaDetail.Enabled = True
                bttnEditCalcFormula.Text = ""
                bttnFormTxt.Text = ""
            Else
                cMsgBoxOK("OK", "Formula is not valid.", "Error", False, False)
            End If
        Catch ex As Exception
            ' Any exception, such as a bad row index or missing column, ends up here. The popup
            ' stays open, and changes already made to newFormula are not rolled back.
            cMsgBoxOK("OK", "There was an error saving the formula.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Only one value control stays visible for each Then type. The list and text box are cleared
    ''' first, so a type change never keeps the previous choice.
    ''' </summary>
    Private Sub comboThenType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboThenType.SelectedIndexChanged
        comboThenValue.Properties.Items.Clear()
        txtThenValue.Text = ""
        Select Case comboThenType.Text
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
                ' Items are copied in order so that comboThenValue indexes line up with
                ' comboCalcTotal, and therefore with arrReportTotals in the save handler.
                For iAloop = 0 To comboCalcTotal.Properties.Items.Count - 1
                    comboThenValue.Properties.Items.Add(comboCalcTotal.Properties.Items(iAloop))
                Next
            Case "Existing Formula"
                txtThenValue.Visible = False
                comboThenValue.Visible = True
                lookupThenField.Visible = False
                bttnEditCalcFormula.Visible = False
                ' These are copied in order too, so the selected index in the save handler also
                ' indexes arrFormulaeView.
                For iAloop = 0 To comboCalcFormulae.Properties.Items.Count - 1
                    comboThenValue.Properties.Items.Add(comboCalcFormulae.Properties.Items(iAloop))
                Next
            Case "Static Value"
                txtThenValue.Visible = False
                comboThenValue.Visible = True
                lookupThenField.Visible = False
                bttnEditCalcFormula.Visible = False
                ' Names are added in row order, which lets the save handler read ID and name from
                ' the row at the selected index.
                For iAloop = 0 To myStaticTable.Rows.Count - 1
                    comboThenValue.Properties.Items.Add(myStaticTable.Rows(iAloop).Item("sNAME"))
                Next
            ' No value list is shown here, because the formula target is set through the
            ' bttnEditCalcFormula button instead.
            Case "Formula"
                txtThenValue.Visible = False
                comboThenValue.Visible = False
                lookupThenField.Visible = False
                bttnEditCalcFormula.Visible = True


        End Select
    End Sub


    ''' <summary>
    ''' This repeats the SelectedIndexChanged work exactly. When both events fire for one change,
    ''' the second run clears and refills the controls to the same state.
    ''' </summary>
    Private Sub comboThenType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboThenType.SelectedValueChanged
        comboThenValue.Properties.Items.Clear()
        txtThenValue.Text = ""
        Select Case comboThenType.Text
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
                For iAloop = 0 To comboCalcTotal.Properties.Items.Count - 1
                    comboThenValue.Properties.Items.Add(comboCalcTotal.Properties.Items(iAloop))
                Next
            Case "Existing Formula"
                txtThenValue.Visible = False
                comboThenValue.Visible = True
                lookupThenField.Visible = False
                bttnEditCalcFormula.Visible = False
                For iAloop = 0 To comboCalcFormulae.Properties.Items.Count - 1
                    comboThenValue.Properties.Items.Add(comboCalcFormulae.Properties.Items(iAloop))
                Next
            Case "Static Value"
                txtThenValue.Visible = False
                comboThenValue.Visible = True
                lookupThenField.Visible = False
                bttnEditCalcFormula.Visible = False
                For iAloop = 0 To myStaticTable.Rows.Count - 1
                    comboThenValue.Properties.Items.Add(myStaticTable.Rows(iAloop).Item("sNAME"))
                Next
            Case "Formula"
                txtThenValue.Visible = False
                comboThenValue.Visible = False
                lookupThenField.Visible = False
                bttnEditCalcFormula.Visible = True


        End Select
    End Sub


End Class
