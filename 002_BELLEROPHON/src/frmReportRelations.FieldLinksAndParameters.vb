' Lets a form edit report-field metadata in the database: it links a field to a report link,
' renames a field across every table that stores its name, adds filter parameters to a field, and
' wires hover help onto every control. The grid focus supplies the working record: the focused row
' of gridviewFields gives the SYSREPORTFIELDS key or sFRFIELD name, and each change is executed
' through the shared myExec command on myDad's connection. After inserts, the Pop… routines are
' called with that key to reload the dependent grid. Load attaches the hover handler once,
' recursively, so help works for nested controls.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class frmReportRelations
    Inherits DevExpress.XtraEditors.XtraForm
    Private Sub bttnAddFieldLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAddFieldLink.Click
        Try
            ' The new row's key comes from GetNewSeed, and both foreign keys come from the focused
            ' rows of the two grids; if either grid has no focused data row, GetDataRow returns
            ' Nothing, the lookup throws, and the catch shows the error message.
            myExecString = "INSERT INTO agREPORTFIELDSDET (SYSREPORTFIELDSDET,SYSREPORTFIELDS,SYSREPORTLINKS) VALUES (" & GetNewSeed(myDad) & "," & gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("SYSREPORTFIELDS").ToString & "," & gridviewAddLink.GetDataRow(gridviewAddLink.FocusedRowHandle)("SYSREPORTLINKS").ToString & ")"
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
            ' Reloads the links grid for the same field so the inserted link appears.
            PopLinksFromField(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("SYSREPORTFIELDS"))
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error adding the link", "Error", False, False)
        End Try
    End Sub
    Private Sub gridviewFieldLinks_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewFieldLinks.FocusedRowChanged
        ' Row handles are zero-based, so with 3 link rows only handle 2, the last row, enables
        ' removal; any other row disables it.
        If e.FocusedRowHandle = mySelectedLinksTable.Rows.Count - 1 Then
            bttnRemoveFieldLink.Enabled = True
        Else
            bttnRemoveFieldLink.Enabled = False
        End If
    End Sub
    Private Sub RenameField()
        Try
            ' With Option Strict Off, an EditValue of Nothing compares equal to "", so a blank or
            ' unset name skips the whole rename.
            If bttnEditRenameField.EditValue <> "" Then
                ' Each UPDATE matches on the old name read from the focused grid row, so every
                ' statement still finds it; the in-memory row is changed only at the end. There is
                ' no transaction: if one statement fails, the earlier ones stay applied and the
                ' grid keeps the old name.
                myExecString = "UPDATE agREPORTFIELDS SET sFRFIELD='" & CheckString(bttnEditRenameField.EditValue) & "'" & " WHERE sFRFIELD='" & CheckString(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sFRFIELD")) & "'"
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
                myExecString = "UPDATE agREPORTFORMULAE SET sIFFIELDFRNAME='" & CheckString(bttnEditRenameField.EditValue) & "'" & " WHERE sIFFIELDFRNAME='" & CheckString(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sFRFIELD")) & "'"
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
                myExecString = "UPDATE agREPORTOPERATIONS SET sFIELDFRNAME='" & CheckString(bttnEditRenameField.EditValue) & "'" & " WHERE sFIELDFRNAME='" & CheckString(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sFRFIELD")) & "'"
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
                myExecString = "UPDATE agREPORTPARAMETERS SET sFRFIELD='" & CheckString(bttnEditRenameField.EditValue) & "'" & " WHERE sFRFIELD='" & CheckString(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sFRFIELD")) & "'"
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
                myExecString = "UPDATE agREPORTSELECTION SET sFIELDFRNAME='" & CheckString(bttnEditRenameField.EditValue) & "'" & " WHERE sFIELDFRNAME='" & CheckString(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sFRFIELD")) & "'"
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
                myExecString = "UPDATE agREPORTTOTALS SET sFRFIELD='" & CheckString(bttnEditRenameField.EditValue) & "'" & " WHERE sFRFIELD='" & CheckString(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sFRFIELD")) & "'"
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
                ' agREPORTTOTALS holds the field name in three columns, so it is updated three
                ' times.
                myExecString = "UPDATE agREPORTTOTALS SET sRESETFIELDFRNAME='" & CheckString(bttnEditRenameField.EditValue) & "'" & " WHERE sRESETFIELDFRNAME='" & CheckString(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sFRFIELD")) & "'"
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
                myExecString = "UPDATE agREPORTTOTALS SET sEVALFIELDFRNAME='" & CheckString(bttnEditRenameField.EditValue) & "'" & " WHERE sEVALFIELDFRNAME='" & CheckString(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sFRFIELD")) & "'"
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
                ' Indexes myFieldTable by the grid's row handle, which only matches the grid row
                ' while the view's rows are in table order.
                myFieldTable.Rows(gridviewFields.FocusedRowHandle)("sFRFIELD") = bttnEditRenameField.EditValue
            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error renaming the field.", "Error", False, False)
        End Try
    End Sub
    Private Sub comboTableParam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboTableParam.SelectedIndexChanged
        If comboTableParam.SelectedIndex >= 0 Then
            ' Fills comboFieldParam with the columns of the chosen table; clearing the selection
            ' gives index -1 and leaves the list as is.
            PopFieldsFromTable(comboTableParam.SelectedItem, comboFieldParam)
        End If
    End Sub
    Private Sub bttnAddParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAddParameter.Click
        Try
            ' All inputs except the operation are checked here; an empty or Nothing value counts
            ' as missing, as in RenameField.
            If comboTableParam.SelectedIndex >= 0 And comboFieldParam.SelectedIndex >= 0 And txtValParam.EditValue <> "" Then
                Dim oRes As Boolean = False
                iALoop = 0
                ' Scans the loaded parameters for an exact match on table, column, operation and
                ' value; oRes stops the loop at the first match, which blocks a duplicate insert.
                Do While iALoop < myFieldParametersTable.Rows.Count And oRes = False
                    If myFieldParametersTable.Rows(iALoop)("sTABLENAME") = comboTableParam.SelectedItem.ToString _
                    And myFieldParametersTable.Rows(iALoop)("sCOLUMNNAME") = comboFieldParam.SelectedItem.ToString _
                    And myFieldParametersTable.Rows(iALoop)("sOPERATION") = comboOperationParam.SelectedItem.ToString _
                    And myFieldParametersTable.Rows(iALoop)("sVALUE") = txtValParam.EditValue.ToString Then
                        oRes = True
                    End If
                    iALoop = iALoop + 1
                Loop
                If oRes = False Then
                    ' The four ? markers are positional in OleDb, so the AddWithValue calls below
                    ' must follow the column order; their names are not used for matching.
                    myExecString = "INSERT INTO agREPORTFIELDSPARAM (SYSREPORTFIELDSPARAM, sTABLENAME, sCOLUMNNAME, sOPERATION, sVALUE, SYSREPORTFIELDS) VALUES (" & _
                    GetNewSeed(myDad) & _
                    ",?,?,?,?," & gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("SYSREPORTFIELDS").ToString & ")"
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.Parameters.Clear()
                    myExec.Parameters.AddWithValue("@sTABLENAME", comboTableParam.SelectedItem.ToString)
                    myExec.Parameters.AddWithValue("@sCOLUMNNAME", comboFieldParam.SelectedItem.ToString)
                    myExec.Parameters.AddWithValue("@sOPERATION", comboOperationParam.SelectedItem.ToString)
                    myExec.Parameters.AddWithValue("@sVALUE", txtValParam.EditValue.ToString)
                    Try
                        myExec.ExecuteNonQuery()
                    Finally
                        ' Clearing in Finally keeps the shared myExec free of leftover parameters
                        ' for later concatenated statements, even when the insert throws.
                        myExec.Parameters.Clear()
                    End Try
                    ' Reloads the parameter grid for the current field.
                    PopParametersForField(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("SYSREPORTFIELDS"))
                Else
                    cMsgBoxOK("OK", "Parameter already exists.", "Error", False, False)
                End If
            Else
                cMsgBoxOK("OK", "Please enter all of the required data.", "Error", False, False)
            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error adding the parameter.", "Error", False, False)
        End Try
    End Sub
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim helpstring As String
        ' sender is late-bound; a control with no Text property throws here and falls back to
        ' "Help".
        Try
            helpstring = sender.text
        Catch
            helpstring = "Help"
        End Try
        If helpstring = "" Then helpstring = "Help"
        ' Passes the form name and the hovered control's name along with the caption.
        ShowHelp(Me.Name, sender.Name, myDad, helpstring, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        Dim oCont As System.Windows.Forms.Control
        For Each oCont In ParentCont.Controls
            ' Recurses first, so controls nested in panels and groups also get the handler;
            ' containers receive it too.
            If oCont.Controls.Count > 0 Then ItterateControls(oCont)
            Try
                ' Each call adds another handler, so running this twice on the same controls would
                ' fire help twice per hover.
                AddHandler oCont.MouseHover, AddressOf Me.DoHelp
            Catch
            End Try
        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs once per Load, starting from the form itself.
        Call ItterateControls(Me)
    End Sub
End Class
