' Removes and renames saved reports, and keeps a report's in-memory totals and formulae consistent
' when a field is deleted. RemoveReport deletes a report's rows from the report tables through the
' shared myExec command. It reads the sub-report IDs over the ADODB connection first, so their
' parameters go before the sub-reports themselves. Renaming is driven from the rename editor's
' button or Enter key and writes to both the database and the focused grid row. UpdateDeletedField
' edits the shared lists arrReportTotals, arrFormulae and arrFormulaeView and the tables behind
' the totals grid, and the two formula buttons open frmReportFormula modally over a working
' DocFormula.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports ADODB
Imports System.Data.OleDb


Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

#Region "Variables"
#Region "General Variables"
#End Region

#Region "Report Specific Enumeration, Type, etc Variables"
#End Region

#End Region
#Region "Fields"
#End Region

#Region "Controls"
#End Region

#Region "Delete Report"
    ''' <summary>
    ''' Every statement is built by appending iReportID as a number, so the ID is matched exactly in
    ''' each table. A failure at any step stops the remaining deletes and shows a message, and the
    ''' exception is not rethrown, so the caller cannot tell whether removal completed.
    ''' </summary>
    Public Sub RemoveReport(ByVal iReportID As Long)
        Try
            Dim sSql As String
            Dim RsReportSubs As ADODB.Recordset

            'remove report parametres

            'remove report formulae

            'remove report operations
            'remove report subs
            'remove report subs params
            'remove report subs 
            myExecString = "DELETE FROM agREPORTS WHERE SYSREPORTS=" & iReportID.ToString
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
            myExecString = "DELETE FROM agREPORTFORMULAE WHERE iREPORTID=" & iReportID.ToString
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
            myExecString = "DELETE FROM agREPORTOPERATIONS WHERE iREPORTID=" & iReportID.ToString
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
            ' Sub-report IDs are read before agREPORTSUBS is emptied, because agREPORTSUBPARAM
            ' rows are keyed by those IDs and could not be found afterwards. The read goes through
            ' the ADODB connection, the deletes through the OLE DB one.
            sSql = "SELECT SYSREPORTSUBS FROM agREPORTSUBS WHERE iPARENTREPORT=" & iReportID.ToString
            RsReportSubs = New ADODB.Recordset
            ' A keyset cursor is opened so RecordCount gives the real row count; with no
            ' sub-reports the loop is skipped.
            RsReportSubs.Open(sSql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, -1)
            If RsReportSubs.RecordCount > 0 Then
                RsReportSubs.MoveFirst()
                Do Until RsReportSubs.EOF
                    myExecString = "DELETE FROM agREPORTSUBPARAM WHERE SYSREPORTSUBS=" & RsReportSubs.Fields("SYSREPORTSUBS").Value.ToString
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                    RsReportSubs.MoveNext()
                Loop
            End If
            RsReportSubs.Close()
            ' Removes both the sub-report entries owned by this report and entries that point to
            ' it, e.g. for ID 12 every row with iPARENTREPORT=12 or SYSREPORTS=12.
            myExecString = "DELETE FROM agREPORTSUBS WHERE iPARENTREPORT=" & iReportID.ToString & " OR SYSREPORTS=" & iReportID.ToString
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
            myExecString = "DELETE FROM agREPORTPARAMETERS WHERE SYSREPORTS=" & iReportID.ToString
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
            myExecString = "DELETE FROM agREPORTOPERATIONS WHERE iREPORTID=" & iReportID.ToString
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
            myExecString = "DELETE FROM agREPORTSELECTION WHERE SYSREPORTS=" & iReportID.ToString
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
            myExecString = "DELETE FROM agREPORTSELECTIONDET WHERE SYSREPORTS=" & iReportID.ToString
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
            myExecString = "DELETE FROM agREPORTTOTALS WHERE iREPORTID=" & iReportID.ToString
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
            myExecString = "DELETE FROM agREPORTSTATIC WHERE SYSREPORTS=" & iReportID.ToString
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error removing the report.", "Error", False, False)
        End Try
    End Sub
    Private Sub bttnEditRenameReport_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditRenameReport.ButtonClick
        RenameReport()
    End Sub
    ''' <summary>
    ''' Pressing Enter in the rename editor does the same as clicking its button.
    ''' </summary>
    Private Sub bttnEditRenameReport_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bttnEditRenameReport.KeyUp
        If e.KeyCode = Keys.Enter Then
            RenameReport()
        End If
    End Sub
    ''' <summary>
    ''' Renames the report on the focused grid row to the editor text. A negative handle (no row, or
    ''' a group row) does nothing at all, while blank text shows a message instead.
    ''' </summary>
    Private Sub RenameReport()
        Try
            If Me.gridviewReportsMaint.FocusedRowHandle >= 0 Then
                If Me.bttnEditRenameReport.Text <> "" Then
                    ' The focused row handle is mapped to its data row through the grid, so the
                    ' grid's sorting or grouping does not change which report is used.
                    myExecString = "UPDATE agREPORTS SET sFILENAME='" & s3GBCode.CheckString(Me.bttnEditRenameReport.Text) & "' WHERE SYSREPORTS=" & Me.gridviewReportsMaint.GetDataRow(Me.gridviewReportsMaint.FocusedRowHandle).Item("SYSREPORTS").ToString
                    myExec.Connection = myDad.myOleConnection
                    myExec.CommandText = myExecString
                    myExec.ExecuteNonQuery()
                    ' The grid's data row is updated in place after the database write so the list
                    ' shows the new name without reloading; if the update throws, this line is
                    ' skipped and the grid keeps the old name.
                    Me.gridviewReportsMaint.GetDataRow(Me.gridviewReportsMaint.FocusedRowHandle).Item("sFILENAME") = Me.bttnEditRenameReport.Text
                    ' Clearing the editor means a second Enter shows the blank-name message rather
                    ' than repeating the rename.
                    Me.bttnEditRenameReport.Text = ""
                Else
                    s3GBCode.cMsgBoxOK("OK", "Report name cannot be blank.", "Error", False, False)
                End If
            End If
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error renaming the report.", "Error", False, False)
        End Try
    End Sub
#End Region

#Region "Totals Repository"
    ''' <summary>
    ''' Index 0 totals a field, picked from lookupTotal; any other index totals a formula picked
    ''' from comboTotal.
    ''' </summary>
    Private Sub radiogroupTotal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radiogroupTotal.SelectedIndexChanged
        If Me.radiogroupTotal.SelectedIndex = 0 Then
            Me.lookupTotal.Visible = True
            Me.comboTotal.Visible = False
            Me.lblValue.Text = "Field"
        Else
            Me.lookupTotal.Visible = False
            Me.comboTotal.Visible = True
            Me.lblValue.Text = "Formula"
            ' The list is cleared and refilled from comboCalcFormulae on every switch, so it
            ' reflects formulae added since the last switch and holds no duplicates from earlier
            ' ones.
            Me.comboTotal.Properties.Items.Clear()
            For iAloop = 0 To Me.comboCalcFormulae.Properties.Items.Count - 1
                Me.comboTotal.Properties.Items.Add(Me.comboCalcFormulae.Properties.Items.Item(iAloop))
            Next
        End If
    End Sub
#End Region

#Region "Properties, functions and procedures for JalveTix"
    ''' <summary>
    ''' Removes every trace of a deleted field from the report being edited. The first pass drops
    ''' the totals built on that field and blanks formula references to them; the second pass blanks
    ''' direct references to the field itself. A blanked reference becomes an empty RunningTotal or
    ''' Field with its number or value set to "0", so it keeps its place in its list.
    ''' </summary>
    Public Sub UpdateDeletedField(ByVal iFieldID As Long, ByVal sFrField As String, ByVal sActField As String, ByVal sTable As String)
        Dim i As Integer = 0
        Dim iForm As Integer = 0
        Dim iOp As Integer = 0
        Dim iCond As Integer = 0
        Dim blnUpd As Boolean = False
        Dim objTotals As ReportTotal
        Dim objTotal As RunningTotal
        Dim objForm As DocFormula
        Dim objOpp As Operation
        Dim newFormula As Formula
        Dim objFormView As DocFormula
        Dim iRow As Integer = 0


        ' The loop runs backwards because matching totals are removed with RemoveAt(i); going
        ' forwards would skip the item that moves into slot i.
        For i = arrReportTotals.Count - 1 To 0 Step -1
            objTotals = CType(arrReportTotals.Item(i), ReportTotal)
            objTotal = objTotals.rTotal
            ' Both conditions are always evaluated (And, not AndAlso). Only totals on this field
            ' whose formula ID is not -1 are removed: field totals, whose formula ID is 0.
            If objTotal.iFormulaID <> -1 And objTotal.iFieldID = iFieldID Then
                ' List items are the type and the field name in brackets, e.g. "Sum(Qty)" for
                ' FrField "Qty" and Type "Sum". The text must match how the item was added.
                comboCalcTotal.Properties.Items.Remove(objTotal.Type & "(" & objTotal.FrField & ")")
                ' The column name is rebuilt from the total through GetTotalColumnName with a
                ' leading "#", so it must match the name the column was created with.
                myReportTotals.Columns.Remove("#" & GetTotalColumnName(objTotal))
                For iForm = 0 To arrFormulae.Count - 1
                    blnUpd = False
                    objForm = CType(arrFormulae.Item(iForm), DocFormula)
                    ' A DocFormula is either a plain formula, when FormulaName is set, or an If
                    ' statement; only the part in use is searched.
                    If Not objForm.Formula.FormulaName Is Nothing Then
                        For iOp = 0 To objForm.Formula.Operations.Count - 1
                            objOpp = CType(objForm.Formula.Operations.Item(iOp), Operation)
                            If Not objOpp.Total.FrField Is Nothing Then
                                ' References are matched on the field name (FrField) and Type of
                                ' objTotal, as a field total has no FormulaName. The row with
                                ' that Value Name and Type is removed from myTotalTable below.
                                If objOpp.Total.FrField = objTotal.FrField And objOpp.Total.Type = objTotal.Type Then
                                    ' The operation now refers to no total and carries the number
                                    ' "0".
                                    objOpp.Total = New RunningTotal()
                                    objOpp.Number = "0"
                                    objForm.Formula.Operations.Item(iOp) = objOpp
                                    blnUpd = True
                                End If
                            End If
                        Next
                    Else
                        ' In a statement, the Else branch, each condition's Then branch and each
                        ' condition's operations can all refer to the total, so all three are
                        ' checked.
                        If Not objForm.Statement.sElse.ifTotal.FrField Is Nothing Then
                            If objForm.Statement.sElse.ifTotal.FrField = objTotal.FrField And objForm.Statement.sElse.ifTotal.Type = objTotal.Type Then
                                objForm.Statement.sElse.ifTotal = New RunningTotal
                                objForm.Statement.sElse.ifValue = "0"
                                blnUpd = True
                            End If
                        End If
                        For iCond = 0 To objForm.Statement.Conditions.Count - 1
                            newFormula = CType(objForm.Statement.Conditions.Item(iCond), Formula)
                            If Not newFormula.sThen.ifTotal.FrField Is Nothing Then
                                If newFormula.sThen.ifTotal.FrField = objTotal.FrField And newFormula.sThen.ifTotal.Type = objTotal.Type Then
                                    newFormula.sThen.ifTotal = New RunningTotal
                                    newFormula.sThen.ifValue = "0"
                                    blnUpd = True
                                End If
                            End If
                            For iOp = 0 To newFormula.Operations.Count - 1
                                objOpp = CType(newFormula.Operations.Item(iOp), Operation)
                                If Not objOpp.Total.FrField Is Nothing Then
                                    If objOpp.Total.FrField = objTotal.FrField And objOpp.Total.Type = objTotal.Type Then
                                        objOpp.Total = New RunningTotal()
                                        objOpp.Number = "0"
                                        newFormula.Operations.Item(iOp) = objOpp
                                        blnUpd = True
                                    End If
                                End If
                            Next
                            objForm.Statement.Conditions.Item(iCond) = newFormula
                        Next
                    End If
                    ' Any entry in arrFormulaeView with the changed formula's ID is replaced, so
                    ' the view shows the cleared references.
                    If blnUpd = True Then
                        For iOp = 0 To arrFormulaeView.Count - 1
                            objFormView = CType(arrFormulaeView.Item(iOp), DocFormula)
                            If objFormView.ID = objForm.ID Then
                                arrFormulaeView.Item(iOp) = objForm
                            End If
                        Next
                    End If
                    arrFormulae.Item(iForm) = objForm
                Next
                ' Searches from the end and stops at the first match, so one row per removed total
                ' leaves myTotalTable.
                For iRow = myTotalTable.Rows.Count - 1 To 0 Step -1
                    If myTotalTable.Rows(iRow).Item("Value Name") = objTotal.FrField And myTotalTable.Rows(iRow).Item("Type") = objTotal.Type Then
                        myTotalTable.Rows.RemoveAt(iRow)
                        Exit For
                    End If
                Next
                arrReportTotals.RemoveAt(i)
            End If
        Next


        ' Second pass, run after the totals on the field are gone. A reference matches only if
        ' ActName, Name and Table all equal the arguments, so the same field name from another
        ' table is left alone.
        For iForm = 0 To arrFormulae.Count - 1
            blnUpd = False
            objForm = CType(arrFormulae.Item(iForm), DocFormula)
            If Not objForm.Formula.FormulaName Is Nothing Then
                For iOp = 0 To objForm.Formula.Operations.Count - 1
                    objOpp = CType(objForm.Formula.Operations.Item(iOp), Operation)
                    ' Operations with no ActName refer to no field and are skipped.
                    If Not objOpp.Field.ActName Is Nothing Then
                        If objOpp.Field.ActName = sActField And _
                            objOpp.Field.Name = sFrField And _
                            objOpp.Field.Table = sTable Then
                            objOpp.Field = New Field
                            objOpp.Number = "0"
                            objForm.Formula.Operations.Item(iOp) = objOpp
                            blnUpd = True
                        End If
                    End If
                Next
            Else
                If Not objForm.Statement.sElse.ifField.ActName Is Nothing Then
                    If objForm.Statement.sElse.ifField.ActName = sActField And _
                        objForm.Statement.sElse.ifField.Name = sFrField And _
                        objForm.Statement.sElse.ifField.Table = sTable Then
                        objForm.Statement.sElse.ifField = New Field
                        objForm.Statement.sElse.ifValue = "0"
                        blnUpd = True
                    End If
                End If
                For iCond = 0 To objForm.Statement.Conditions.Count - 1
                    newFormula = CType(objForm.Statement.Conditions.Item(iCond), Formula)
                    If Not newFormula.sThen.ifField.ActName Is Nothing Then
                        If newFormula.sThen.ifField.ActName = sActField And _
                            newFormula.sThen.ifField.Name = sFrField And _
                            newFormula.sThen.ifField.Table = sTable Then
                            newFormula.sThen.ifField = New Field
                            newFormula.sThen.ifValue = "0"
                            blnUpd = True
                        End If
                    End If
                    For iOp = 0 To newFormula.Operations.Count - 1
                        objOpp = CType(newFormula.Operations.Item(iOp), Operation)
                        If Not objOpp.Field.ActName Is Nothing Then
                            If objOpp.Field.ActName = sActField And _
                             objOpp.Field.Name = sFrField And _
                             objOpp.Field.Table = sTable Then
                                objOpp.Field = New Field
                                objOpp.Number = "0"
                                newFormula.Operations.Item(iOp) = objOpp
                                blnUpd = True
                            End If
                        End If
                    Next
                    objForm.Statement.Conditions.Item(iCond) = newFormula
                Next
            End If
            If blnUpd = True Then
                For iOp = 0 To arrFormulaeView.Count - 1
                    objFormView = CType(arrFormulaeView.Item(iOp), DocFormula)
                    If objFormView.ID = objForm.ID Then
                        arrFormulaeView.Item(iOp) = objForm
                    End If
                Next
            End If
            ' Each formula is written back to arrFormulae whether or not it changed.
            arrFormulae.Item(iForm) = objForm
        Next
    End Sub
#End Region

#Region "Report Formula and Report Reset Formula"
    ''' <summary>
    ''' Opens the formula editor for a total's evaluation formula. blnTotalCalc is set before the
    ''' dialog is shown, and the dialog is handed this form's arrTempFormulae list.
    ''' </summary>
    Private Sub bttnEditEval_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditEval.ButtonClick
        Try
            Dim myReportFormula As New frmReportFormula()
            myReportFormula.myMum = Me
            myReportFormula.myDad = Me.myDad
            myReportFormula.Location = New System.Drawing.Point(0, 0)
            myReportFormula.blnTotalCalc = True
            ' A working formula with no Conditions list is replaced by an empty one with a fresh
            ' ID from GetNewSeed. The editor therefore receives a Formula, Operations, Statement
            ' and Conditions that are not Nothing.
            If Me.myTempEvalFormula.Statement.Conditions Is Nothing Then
                myTempEvalFormula = New DocFormula
                myTempEvalFormula.Formula = New Formula()
                myTempEvalFormula.ID = s3GBCode.GetNewSeed(myDad)
                myTempEvalFormula.Formula.Operations = New ArrayList
                myTempEvalFormula.Statement = New IfStatement
                myTempEvalFormula.Statement.Conditions = New ArrayList
            End If
            myReportFormula.myDocFormula = myTempEvalFormula
            myReportFormula.newFormula = myTempEvalFormula.Formula
            myReportFormula.newStatement = Me.myTempEvalFormula.Statement
            myReportFormula.arrTempFormulae = Me.arrTempFormulae
            myReportFormula.arrTempFormulae = arrTempFormulae
            myReportFormula.blnLoaded = True
            If myReportFormula.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' On OK the result is taken from valDocFormula on this form, not from the object
                ' passed in. The button shows the formula name, or the statement name when the
                ' result is an If statement.
                myTempEvalFormula = Me.valDocFormula
                If Not Me.valDocFormula.Formula.FormulaName Is Nothing Then
                    Me.bttnEditEval.Text = Me.valDocFormula.Formula.FormulaName
                Else
                    Me.bttnEditEval.Text = Me.valDocFormula.Statement.StatementName
                End If
            End If
            ' arrTempFormulae is cleared whether the dialog was accepted or cancelled.
            Me.arrTempFormulae.Clear()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error editing the formula", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as bttnEditEval, but for the reset formula, and on OK the button text is left
    ''' unchanged.
    ''' </summary>
    Private Sub bttnEditReset_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditReset.ButtonClick
        Try
            Dim myReportFormula As New frmReportFormula()
            myReportFormula.myMum = Me
            myReportFormula.myDad = Me.myDad
            myReportFormula.Location = New System.Drawing.Point(0, 0)
            myReportFormula.blnTotalCalc = True
            ' Not applies to the whole comparison: when Conditions is Nothing, Is gives True, True
            ' = False gives False, and Not makes it True. So a new formula is built exactly when
            ' Conditions is Nothing, as for the eval formula.
            If Not Me.myTempResetFormula.Statement.Conditions Is Nothing = False Then
                myTempResetFormula = New DocFormula
                myTempResetFormula.Formula = New Formula()
                myTempResetFormula.ID = s3GBCode.GetNewSeed(myDad)
                myTempResetFormula.Formula.Operations = New ArrayList
                myTempResetFormula.Statement = New IfStatement
                myTempResetFormula.Statement.Conditions = New ArrayList
            End If
            myReportFormula.myDocFormula = myTempResetFormula
            myReportFormula.newFormula = myTempResetFormula.Formula
            myReportFormula.newStatement = myTempResetFormula.Statement
            myReportFormula.arrTempFormulae = Me.arrTempFormulae
            myReportFormula.blnLoaded = True
            If myReportFormula.ShowDialog = Windows.Forms.DialogResult.OK Then
                myTempResetFormula = Me.valDocFormula
            End If
            Me.arrTempFormulae.Clear()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error editing the formula", "Error", False, False)
        End Try
    End Sub
#End Region

End Class
