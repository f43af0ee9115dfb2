' Maintains the help-desk type lists for the current department (myDeptID) and that department's
' maintenance settings. Main types live in agHELPDESKMAIN and their sub types in agHELPDESKSUB,
' linked by iMAINID. Settings live in one agHELPDESKMAINTENANCE row per department. Most handlers
' first check CanUserAccess, then run SQL on myDad.myOleConnection, using either the shared myexec
' command or a short-lived parameterised OleDbCommand. Afterwards they refresh the form's own
' lists (PopTypeList, PopSubTypes, PopTypeListDays) and myMum's PopMaintypes/PopSubTypes so both
' forms show the change. While blnLoading is false, edits to maintenance fields only reveal
' bttnApplyMaint; applying writes all the fields and hides the button again.
Imports System.Data.OleDb

Partial Public Class frmCustServAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Adds a new main type in several steps. It rejects reserved names first, then names that
    ''' already exist. It then inserts the agHELPDESKMAIN row, adds a matching sub type for Text
    ''' types, and appends the new row to myTypeTable. Each rejection shows one message and skips
    ''' everything after it, including the list refreshes at the end.
    ''' </summary>
    Private Sub bttnAddNewType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAddNewType.Click
        'does user have access to perform task
        'first argument is frm reference
        'second argument is name of close button on dialog form
        'third argument is caller name
        'fourth argument is user ID
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            Dim myID As String
            Dim blnOKToAdd As Boolean
            Dim blnOK As Boolean
            Dim recSet As ADODB.Recordset
            Dim mySQLString As String
            Dim ARow As DataRow
            Dim strType As String
            Dim lngMainID As Long
            Dim myerror As Exception

            ' The popup is closed before any message box can appear, so a message never shows on
            ' top of the open popup.
            PopupControlContainer1.HidePopup()

            blnOK = False

            blnOKToAdd = True

            'Make sure that the type name isn't a reserved one used in job types behaviour
            blnOK = ReservedTypeNames(txtNewType.Text)
            ' ReservedTypeNames returns True for a reserved name, and blnOKToAdd then stays False
            ' for the rest of the method.
            If blnOK = True Then
                'Code to not allow reserved type names
                blnOKToAdd = False
                cMsgBoxOK("Ok", "You cannot add this type name as it is already defined as a system default type in job details.", "Information", False, False)
            End If

            'Check the type already exists

            If blnOKToAdd = True Then
                ' This runs only when the name is not reserved, so the user sees at most one of
                ' the two rejection messages.
                blnOK = CheckTypeExists(txtNewType.Text)
                If blnOK = True Then
                    'Code to not allow clash with existing type names
                    blnOKToAdd = False
                    cMsgBoxOK("Ok", "You cannot add this type name as it already exists for the department.", "Information", False, False)
                End If
            End If

            If blnOKToAdd = True Then
                recSet = New ADODB.Recordset
                mySQLString = ""
                Dim lngNewID As Long
                ' The new ID is fetched before the blank-name and format checks, and myID holds it
                ' as text so it can be joined into the SQL string.
                lngNewID = GetNewSeed(myDad)
                myID = lngNewID.ToString
                ' Trim makes a whitespace-only name count as blank.
                If Not Trim(txtNewType.Text) = "" Then
                    If (listFormat.SelectedIndex >= 0) Then
                        Try
                            'Need to insert two records - one into STYPE for the new type and one into SSUBTYPE for a blank sub type for drill down pickers
                            'To def. always get an answer for the picker (agtype=0 and agsubtype=0 in agHELPDESKCALLS is U/S)
                            'insert into STYPE first
                            'SYSHELPDESKMAIN, sDESC, sTYPE
                            Select Case listFormat.SelectedIndex()
                                ' The selected format index is mapped to the stored sTYPE: 0 gives
                                ' Text, 1 gives List, and any other index, for example 2, gives
                                ' Check.
                                Case 0
                                    strType = "Text"
                                Case 1
                                    strType = "List"
                                Case Else
                                    strType = "Check"
                            End Select

                            ' For example, ID 1042, the name Printer, format List and department 3
                            ' produce VALUES (1042,'Printer','List',3), assuming CheckString
                            ' leaves that text unchanged.
                            mySQLString = "INSERT INTO agHELPDESKMAIN (SYSHELPDESKMAIN, sDESC, sTYPE, iDEPTID) VALUES (" + _
                                myID + ",'" + CheckString(txtNewType.Text) + "','" + strType + "'," + myDeptID.ToString + ")"
                            ' myexec is a command shared across the form, so its text and
                            ' connection are set again before each use.
                            myexec.CommandText = mySQLString
                            myexec.Connection = myDad.myOleConnection
                            myexec.ExecuteNonQuery()

                            ' Only Text types get an automatic sub type, with the same description
                            ' and a second ID from GetNewSeed. List and Check types start with no
                            ' sub types; the user adds them through AddSubType, which is enabled
                            ' only for non-Text rows.
                            If strType = "Text" Then
                                Dim lngNewSubID As Long
                                lngNewSubID = GetNewSeed(myDad)
                                'SYSHELPDESKSUB, iMAINID, sDESC
                                mySQLString = "INSERT INTO agHELPDESKSUB (SYSHELPDESKSUB, iMAINID, sDESC) VALUES (" + _
                                    lngNewSubID.ToString + "," + myID.ToString + ",'" + CheckString(txtNewType.Text) + "')"
                                myexec.CommandText = mySQLString
                                myexec.Connection = myDad.myOleConnection
                                myexec.ExecuteNonQuery()
                            End If

                            ' The new type is copied into myTypeTable so PopTypeListDays sees it.
                            ' Note that this table names the format column "Type", while the
                            ' database uses sTYPE.
                            ARow = myTypeTable.NewRow
                            ARow("SYSHELPDESKMAIN") = myID
                            ARow("sDESC") = txtNewType.Text
                            ARow("Type") = strType
                            ARow("iDEPTID") = myDeptID.ToString
                            myTypeTable.Rows.Add(ARow)
                            PopTypeListDays()
                        Catch myerror
                            ' A failure in either insert or in the table update ends up here. If
                            ' the main insert has already run, that row stays in agHELPDESKMAIN.
                            cMsgBoxOK("Ok", "Error Adding " + txtNewType.Text + " From The List", "Error", False, False)
                        End Try
                    Else
                        cMsgBoxOK("Ok", "Please Select A Type Format.", "Error", False, False)
                    End If
                Else
                    cMsgBoxOK("Ok", "The Type Name cannot be blank.", "Error", False, False)
                End If
                ' These refreshes and the clearing of the text box run after every attempt that
                ' passed the name checks, whether the insert succeeded or not.
                PopTypeList()
                txtNewType.Text = ""
                myMum.PopMaintypes()
                myMum.PopSubTypes()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Permanently removes the main type chosen in listboxRemove for this department, then removes
    ''' its sub types. The second delete runs only after the first one succeeds.
    ''' </summary>
    Private Sub bttnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemove.Click

        'does user have access to perform task
        'first argument is frm reference
        'second argument is name of close button on dialog form
        'third argument is caller name
        'fourth argument is user ID
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            Dim sTypeName As String
            Dim y As Long
            Dim myID As String

            With listboxRemove
                sTypeName = .Text
                ' The main ID must be read here, before the delete, because sub types are found by
                ' iMAINID and the main row will be gone later. Doubling apostrophes lets a name
                ' such as O'Neill match in this string-built filter.
                myID = GetDataField("agHELPDESKMAIN", "SYSHELPDESKMAIN", "sDESC='" + Replace(sTypeName, "'", "''") + "' AND iDEPTID=" + myDeptID.ToString)
            End With

            PopupControlContainer2.HidePopup()

            ' The delete goes ahead only when cMsgBox returns 1.
            y = cMsgBox("Yes", "No", "Permanently Delete " + sTypeName + "?", "Please Confirm", False, False)
            If y = 1 Then
                Try
                    myDad = myDad

                    ' OleDb matches ? placeholders by their position, not by name, so the "?"
                    ' passed to AddWithValue simply fills the single placeholder.
                    mySQLString = "DELETE FROM agHELPDESKMAIN WHERE sDESC=? AND iDEPTID=" + myDeptID.ToString

                    Using cmdParam As New OleDbCommand(mySQLString, myDad.myOleConnection)
                        cmdParam.Parameters.AddWithValue("?", sTypeName)
                        cmdParam.ExecuteNonQuery()
                    End Using
                Catch myerror As Exception
                    cMsgBoxOK("Ok", "Error Removing " + sTypeName, "Error", False, False)
                    PopTypeList()
                    ' If the main delete fails, the list is refreshed and the method exits, so the
                    ' sub type delete never runs.
                    Exit Sub
                End Try

                ' This runs in its own Try, and only once the main delete has succeeded. A
                ' failure here does not undo the main delete.
                Try
                    myDad = myDad
                    ' This uses the ID captured at the start, because the agHELPDESKMAIN row no
                    ' longer exists.
                    mySQLString = "DELETE FROM agHELPDESKSUB WHERE iMAINID=" + myID
                    myexec.CommandText = mySQLString
                    myexec.Connection = myDad.myOleConnection
                    myexec.ExecuteNonQuery()

                    'Blank the Text Boxes
                    bttnEditRenameMain.Text = ""
                    bttnEditAddSub.Text = ""
                    bttnEditRenameSub.Text = ""
                    myMum.PopMaintypes()
                    myMum.PopSubTypes()
                    PopTypeListDays()

                Catch myerror As Exception

                    cMsgBoxOK("Ok", "Error Removing " + sTypeName, "Error", False, False)
                End Try
            End If
            ' The list is refreshed whether the user confirmed or declined.
            PopTypeList()
        End If
    End Sub

    ''' <summary>
    ''' The blnLoading check stops the form's own loading of values from revealing the Apply button;
    ''' only real user edits do.
    ''' </summary>
    Private Sub txtCompletion_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompletion.EditValueChanged

        If Not blnLoading = True Then
            bttnApplyMaint.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Saves the department's maintenance settings: the completion percent, the default request
    ''' kind, the email footer and the overdue gauge maximum. The percent step inserts the row if it
    ''' is missing, so the later UPDATEs always have a row to change.
    ''' </summary>
    Private Sub bttnApplyMaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnApplyMaint.Click

        'does user have access to perform task
        'first argument is frm reference
        'second argument is name of close button on dialog form
        'third argument is caller name
        'fourth argument is user ID
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            Dim tmpResult As Object
            Dim newID As Long
            Dim myError As Exception

            Try
                ' ExecuteScalar returns Nothing when no row matches the department. In that case a
                ' new row is inserted with an ID from GetNewSeed; otherwise the existing row's
                ' iPERCENT is updated.
                mySQLString = "SELECT SYSHELPDESKMAINTENANCE FROM agHELPDESKMAINTENANCE WHERE iDEPTID = " + myDeptID.ToString
                myexec.CommandText = mySQLString
                myexec.Connection = myDad.myOleConnection
                tmpResult = myexec.ExecuteScalar
                If Not tmpResult Is Nothing Then
                    mySQLString = "UPDATE agHELPDESKMAINTENANCE SET iPERCENT =? WHERE iDEPTID=" + myDeptID.ToString
                    Using cmdParam As New OleDbCommand(mySQLString, myDad.myOleConnection)
                        cmdParam.Parameters.AddWithValue("?", txtCompletion.EditValue)
                        cmdParam.ExecuteNonQuery()
                    End Using
                Else
                    newID = GetNewSeed(myDad)
                    mySQLString = "INSERT INTO agHELPDESKMAINTENANCE (SYSHELPDESKMAINTENANCE,iDEPTID,iPERCENT) VALUES(" + newID.ToString + "," + myDeptID.ToString + ",?)"
                    Using cmdParam As New OleDbCommand(mySQLString, myDad.myOleConnection)
                        cmdParam.Parameters.AddWithValue("?", txtCompletion.EditValue)
                        cmdParam.ExecuteNonQuery()
                    End Using
                End If

                'save the job type read only or not
                Select Case comboJobType.SelectedIndex
                    ' Index 0 stores 'Staff' and index 1 stores 'Customer'. Any other index, such
                    ' as -1 when nothing is selected, leaves sDEFREQUEST as it was.
                    Case 0
                        mySQLString = "UPDATE agHELPDESKMAINTENANCE SET sDEFREQUEST ='Staff'" + " WHERE iDEPTID=" + myDeptID.ToString
                        myexec.CommandText = mySQLString
                        myexec.Connection = myDad.myOleConnection
                        myexec.ExecuteNonQuery()
                    Case 1
                        mySQLString = "UPDATE agHELPDESKMAINTENANCE SET sDEFREQUEST ='Customer'" + " WHERE iDEPTID=" + myDeptID.ToString
                        myexec.CommandText = mySQLString
                        myexec.Connection = myDad.myOleConnection
                        myexec.ExecuteNonQuery()

                End Select

                'Save the email footer
                mySQLString = "UPDATE agHELPDESKMAINTENANCE SET sEMAILFOOTER=? WHERE iDEPTID=" + myDeptID.ToString
                ' The footer is bound as a parameter, so multi-line memo text and quotes are
                ' passed to the database as they are.
                Using cmdParam As New OleDbCommand(mySQLString, myDad.myOleConnection)
                    cmdParam.Parameters.AddWithValue("?", memoMail.Text)
                    cmdParam.ExecuteNonQuery()
                End Using


                'Save the overdue gauge value
                If txtGaugeMaxVal.EditValue IsNot Nothing Then
                    ' When the gauge editor is empty, the stored iOVERDUEGAUGEMAX is left
                    ' unchanged.
                    mySQLString = "UPDATE agHELPDESKMAINTENANCE SET iOVERDUEGAUGEMAX=? WHERE iDEPTID=" + myDeptID.ToString
                    Using cmdParam As New OleDbCommand(mySQLString, myDad.myOleConnection)
                        cmdParam.Parameters.AddWithValue("?", txtGaugeMaxVal.EditValue)
                        cmdParam.ExecuteNonQuery()
                    End Using
                End If

            Catch myError
                ' An exception stops the remaining updates, but statements that already ran are
                ' not rolled back.
                cMsgBoxOK("OK", "There was an error applying the maintenance information.", "Error", False, False)
            End Try

            ' The button is hidden even after an error, so the user must edit a field again to
            ' retry.
            bttnApplyMaint.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Changing the job type follows the same blnLoading rule as the other maintenance fields.
    ''' </summary>
    Private Sub comboJobType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboJobType.SelectedIndexChanged

        If Not blnLoading = True Then
            bttnApplyMaint.Visible = True
        End If

    End Sub


#Region "Staff Types Tab"

    ''' <summary>
    ''' Only edits in the "Required Field" column enable Save.
    ''' </summary>
    Private Sub gridviewTypes_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gridviewTypes.CellValueChanging

        If e.Column.Caption = "Required Field" Then
            BtnSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The grid is editable only while "Required Field" is the focused column, which keeps every
    ''' other column read-only.
    ''' </summary>
    Private Sub gridviewTypes_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles gridviewTypes.FocusedColumnChanged
        If e.FocusedColumn.Caption = "Required Field" Then
            gridviewTypes.OptionsBehavior.Editable = True
        Else
            gridviewTypes.OptionsBehavior.Editable = False
        End If
    End Sub

    ''' <summary>
    ''' Runs when a different main type is focused. It loads that type's sub types, enables the move
    ''' buttons according to the row's position, and fills the rename editors.
    ''' </summary>
    Private Sub gridviewTypes_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewTypes.FocusedRowChanged
        If e.FocusedRowHandle >= 0 Then
            PopSubTypes(gridviewTypes.GetDataRow(e.FocusedRowHandle).Item("SYSHELPDESKMAIN"))

            ' For example, with 4 rows, row 0 disables Move Up, row 3 disables Move Down, and rows
            ' 1 and 2 enable both.
            Select Case (e.FocusedRowHandle)
                Case 0
                    bttnMoveUp.Enabled = False
                    bttnMoveDown.Enabled = True
                Case (gridviewTypes.RowCount - 1)
                    bttnMoveUp.Enabled = True
                    bttnMoveDown.Enabled = False
                Case Else
                    bttnMoveUp.Enabled = True
                    bttnMoveDown.Enabled = True
            End Select

            bttnEditRenameMain.Text = gridviewTypes.GetRowCellValue(e.FocusedRowHandle, "sDESC")
            ' Text types keep only their automatically created sub type, so adding sub types to
            ' them is blocked.
            If gridviewTypes.GetRowCellValue(e.FocusedRowHandle, "Type") = "Text" Then
                bttnEditAddSub.Enabled = False
            Else
                bttnEditAddSub.Enabled = True
            End If
            If e.FocusedRowHandle >= 0 Then ' <- fix for devx bug
                ' PopSubTypes has already reloaded the sub type grid above, so its focused row
                ' belongs to the newly focused main type.
                bttnEditRenameSub.Text = gridviewSubTypes.GetRowCellValue(gridviewSubTypes.FocusedRowHandle, "sDESC")
            End If
        Else
            ' A negative handle, for example when no row is focused, disables both move buttons.
            bttnMoveDown.Enabled = False
            bttnMoveUp.Enabled = False
        End If
    End Sub

#Region "Sub Types"
    Private Sub bttnEditAddSub_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditAddSub.ButtonClick
        AddSubType()
    End Sub

    ''' <summary>
    ''' Adds the text in bttnEditAddSub as a sub type of the focused main type, unless that text is
    ''' blank or already present among the loaded sub types.
    ''' </summary>
    Private Sub AddSubType()
        If gridviewTypes.FocusedRowHandle >= 0 Then
            If bttnEditAddSub.Text = "" Then
                cMsgBoxOK("OK", "Sub Type cannot be blank", "Error", False, False)
            Else
                Dim n As Integer
                Dim mySQLString As String
                Dim Found As Boolean
                n = 0
                Found = False
                ' The loop scans the sub types currently shown in gridviewSubTypes, which belong
                ' only to the focused main type, and stops after the first match.
                While (n < gridviewSubTypes.RowCount) And (Not Found)
                    If gridviewSubTypes.GetDataRow(n).Item("sDESC") = bttnEditAddSub.Text Then
                        Found = True
                    End If
                    n = n + 1
                End While
                ' A duplicate is ignored without a message, and the text stays in the editor.
                If Not Found Then
                    ' The new ID comes from GetNewSeed and the parent ID from the focused main
                    ' row; the description is passed as the single parameter.
                    mySQLString = "INSERT INTO agHELPDESKSUB (SYSHELPDESKSUB, iMAINID, sDESC) VALUES (" + _
                        GetNewSeed(myDad).ToString + "," + gridviewTypes.GetDataRow(gridviewTypes.FocusedRowHandle).Item("SYSHELPDESKMAIN").ToString + _
                        ",?)"
                    Using cmdParam As New OleDbCommand(mySQLString, myDad.myOleConnection)
                        cmdParam.Parameters.AddWithValue("?", bttnEditAddSub.Text)
                        cmdParam.ExecuteNonQuery()
                    End Using
                    bttnEditAddSub.Text = ""
                    ' The editor is cleared and the sub type grid is reloaded for the same main
                    ' type, so the new entry appears.
                    PopSubTypes(gridviewTypes.GetDataRow(gridviewTypes.FocusedRowHandle).Item("SYSHELPDESKMAIN"))
                End If
            End If
        End If
    End Sub

    Private Sub bttnEditAddSub_ChangeUICues(ByVal sender As Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles bttnEditAddSub.ChangeUICues

    End Sub

    ''' <summary>
    ''' Pressing Enter in the editor does the same as clicking its button.
    ''' </summary>
    Private Sub bttnEditAddSub_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bttnEditAddSub.KeyUp
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            AddSubType()
        End If
    End Sub

    ''' <summary>
    ''' Renames the focused sub type by its SYSHELPDESKSUB key after confirmation. Unlike
    ''' AddSubType, it does not check for an existing sub type with the same name.
    ''' </summary>
    Private Sub RenameSubType()
        Dim mySQLString As String
        If gridviewSubTypes.FocusedRowHandle >= 0 Then
            If bttnEditRenameSub.Text <> "" Then
                If cMsgBox("Yes", "No", "Rename the Sub Type " + gridviewSubTypes.GetDataRow(gridviewSubTypes.FocusedRowHandle).Item("sDESC") + " to " + _
                   bttnEditRenameSub.Text + "?", "Rename Sub Type", False, False) = 1 Then
                    mySQLString = "UPDATE agHELPDESKSUB SET sDESC=? WHERE SYSHELPDESKSUB=" + gridviewSubTypes.GetDataRow(gridviewSubTypes.FocusedRowHandle).Item("SYSHELPDESKSUB").ToString
                    Using cmdParam As New OleDbCommand(mySQLString, myDad.myOleConnection)
                        cmdParam.Parameters.AddWithValue("?", bttnEditRenameSub.Text)
                        cmdParam.ExecuteNonQuery()
                    End Using
                    bttnEditRenameSub.Text = ""
                    PopSubTypes(gridviewTypes.GetDataRow(gridviewTypes.FocusedRowHandle).Item("SYSHELPDESKMAIN"))
                End If
            Else
                cMsgBoxOK("OK", "Sub Type Cannot Be Blank", "Error", False, False)
            End If
        End If
        ' PopTypeList runs even when no sub type is focused or the rename was declined.
        PopTypeList()
    End Sub

    ''' <summary>
    ''' Renames the focused main type after the same reserved-name and duplicate-name checks used
    ''' when adding a type. A rename does not change the key, so sub types stay linked through
    ''' iMAINID.
    ''' </summary>
    Private Sub RenameMainType()
        Dim mySQLString As String
        If gridviewTypes.FocusedRowHandle >= 0 Then

            Dim blnOKToRename As Boolean
            Dim blnOK As Boolean

            If Not Trim(bttnEditRenameMain.Text) = "" Then

                'Make sure that the type name isn't a reserved one used in job types behaviour
                blnOK = False
                blnOKToRename = True

                blnOK = ReservedTypeNames(bttnEditRenameMain.Text)
                If blnOK = True Then
                    'Code to not allow reserved type names
                    blnOKToRename = False
                    cMsgBoxOK("Ok", "You cannot rename this type name as it is already defined as a system default type in job details.", "Information", False, False)
                End If

                'Check the type already exists

                If blnOKToRename = True Then
                    ' Like the reserved check, this runs only if the earlier check passed, so at
                    ' most one rejection message appears.
                    blnOK = CheckTypeExists(bttnEditRenameMain.Text)
                    If blnOK = True Then
                        'Code to not allow clash with existing type names
                        blnOKToRename = False
                        cMsgBoxOK("Ok", "You cannot rename this type name as it already exists for the department.", "Information", False, False)
                    End If
                End If


                If blnOKToRename = True Then
                    If cMsgBox("Yes", "No", "Rename the Main Type " + gridviewTypes.GetDataRow(gridviewTypes.FocusedRowHandle).Item("sDESC") + " to " + _
                       bttnEditRenameMain.Text + "?", "Rename Main Type", False, False) = 1 Then
                        ' The update is keyed on SYSHELPDESKMAIN, not on the old description.
                        mySQLString = "UPDATE agHELPDESKMAIN SET sDESC=? WHERE SYSHELPDESKMAIN=" + gridviewTypes.GetDataRow(gridviewTypes.FocusedRowHandle).Item("SYSHELPDESKMAIN").ToString
                        Using cmdParam As New OleDbCommand(mySQLString, myDad.myOleConnection)
                            cmdParam.Parameters.AddWithValue("?", bttnEditRenameMain.Text)
                            cmdParam.ExecuteNonQuery()
                        End Using
                        bttnEditRenameMain.Text = ""
                    End If
                End If


            Else
                cMsgBoxOK("OK", "Main Type Cannot Be Blank", "Error", False, False)
            End If
        End If
        ' Both this form and myMum are refreshed after every attempt, including declined or
        ' rejected ones.
        PopTypeList()
        myMum.PopMaintypes()
        myMum.PopSubTypes()
    End Sub

    Private Sub bttnEditRenameSub_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditRenameSub.ButtonClick
        RenameSubType()
    End Sub

    ''' <summary>
    ''' Pressing Enter in the editor does the same as clicking its button.
    ''' </summary>
    Private Sub bttnEditRenameSub_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bttnEditRenameSub.KeyUp
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            RenameSubType()
        End If
    End Sub


#End Region

#Region "MainTypes"
    ''' <summary>
    ''' Clicking the button renames the focused main type.
    ''' </summary>
    Private Sub bttnEditRenameMain_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditRenameMain.ButtonClick
        RenameMainType()
    End Sub

    ''' <summary>
    ''' Pressing Enter in the editor does the same as clicking its button.
    ''' </summary>
    Private Sub bttnEditRenameMain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bttnEditRenameMain.KeyUp
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            RenameMainType()
        End If
    End Sub
#End Region


#Region "SubButtons"

    ''' <summary>
    ''' Deletes only the focused sub type by its key after confirmation, then reloads the sub types
    ''' of the focused main type. Unlike other handlers here, it runs without a CanUserAccess check.
    ''' </summary>
    Private Sub bttnRemoveSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveSub.Click
        Dim mySQLString As String
        If gridviewSubTypes.FocusedRowHandle >= 0 Then
            If cMsgBox("Yes", "No", "Permanently remove " + gridviewSubTypes.GetDataRow(gridviewSubTypes.FocusedRowHandle).Item("sDESC") + "?", "Remove Sub Type", False, False) = 1 Then
                mySQLString = "DELETE FROM agHELPDESKSUB WHERE SYSHELPDESKSUB=" + gridviewSubTypes.GetDataRow(gridviewSubTypes.FocusedRowHandle).Item("SYSHELPDESKSUB").ToString
                myexec.CommandText = mySQLString
                myexec.Connection = myDad.myOleConnection
                myexec.ExecuteNonQuery()
                PopSubTypes(gridviewTypes.GetDataRow(gridviewTypes.FocusedRowHandle).Item("SYSHELPDESKMAIN"))
            End If
        End If
    End Sub


    ''' <summary>
    ''' EditValueChanging fires while the footer text is being edited, so the Apply button appears
    ''' as soon as typing starts.
    ''' </summary>
    Private Sub memoMail_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles memoMail.EditValueChanging

        If Not blnLoading = True Then
            bttnApplyMaint.Visible = True
        End If

    End Sub


#End Region

#End Region

    ''' <summary>
    ''' Handles mouse hover on any control. sender is an Object, so Text and Name are read
    ''' late-bound. When reading Text throws or returns an empty string, the title falls back to
    ''' "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sHelpText As String

        Try
            sHelpText = sender.text
        Catch ex As Exception
            sHelpText = "Help"
        End Try

        If sHelpText = "" Then
            sHelpText = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, sHelpText, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and attaches DoHelp to each control's MouseHover,
    ''' handling a control's children before the control itself. Each call adds another handler, so
    ''' calling it twice on the same tree would show help twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Windows.Forms.Control)

        Dim mycontrol As Windows.Forms.Control
        For Each mycontrol In ParentCont.Controls
            If mycontrol.Controls.Count > 0 Then
                ItterateControls(mycontrol)
            End If
            Try
                AddHandler mycontrol.MouseHover, AddressOf DoHelp
            Catch

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Hover help is wired to every control on the form once, when the form loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Swaps the focused main type with the one above it by rewriting iORDER for every row to match
    ''' its position. For example, with 4 rows and row 2 focused, rows 0 to 3 get orders 0, 2, 1 and
    ''' 3.
    ''' </summary>
    Private Sub bttnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnMoveUp.Click
        Dim x As Integer
        Dim mySQLString As String
        Dim newOrder As Integer

        x = 0
        myexec.Connection = myDad.myOleConnection
        mySQLString = ""

        newOrder = 0
        Dim curRow As Integer
        curRow = gridviewTypes.FocusedRowHandle

        ' Every row is rewritten, so any gaps or duplicate values in iORDER become 0 to RowCount-1
        ' after one move.
        For x = 0 To gridviewTypes.RowCount - 1
            newOrder = x
            If x = gridviewTypes.FocusedRowHandle - 1 Then
                newOrder = x + 1
            End If
            If x = gridviewTypes.FocusedRowHandle Then
                newOrder = x - 1
            End If
            mySQLString = "UPDATE agHELPDESKMAIN SET iORDER=" + newOrder.ToString + " WHERE SYSHELPDESKMAIN=" + gridviewTypes.GetRowCellValue(x, "SYSHELPDESKMAIN").ToString
            myexec.CommandText = mySQLString
            myexec.ExecuteNonQuery()
        Next

        'ReSort the grid
        PopTypeList()
        ' curRow was saved before PopTypeList re-sorted the grid, so focus can follow the moved
        ' type to its new position.
        gridviewTypes.FocusedRowHandle = curRow - 1

    End Sub

    ''' <summary>
    ''' Swaps the focused main type with the one below it. For example, with 4 rows and row 1
    ''' focused, rows 0 to 3 get orders 0, 2, 1 and 3.
    ''' </summary>
    Private Sub bttnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnMoveDown.Click
        Dim x As Integer
        Dim mySQLString As String
        Dim newOrder As Integer

        x = 0
        myexec.Connection = myDad.myOleConnection
        mySQLString = ""

        newOrder = 0

        Dim curRow As Integer
        curRow = gridviewTypes.FocusedRowHandle

        For x = 0 To gridviewTypes.RowCount - 1
            newOrder = x
            If x = gridviewTypes.FocusedRowHandle + 1 Then
                newOrder = x - 1
            End If
            If x = gridviewTypes.FocusedRowHandle Then
                newOrder = x + 1
            End If
            mySQLString = "UPDATE agHELPDESKMAIN SET iORDER=" + newOrder.ToString + " WHERE SYSHELPDESKMAIN=" + gridviewTypes.GetRowCellValue(x, "SYSHELPDESKMAIN").ToString
            myexec.CommandText = mySQLString
            myexec.ExecuteNonQuery()
        Next

        'ReSort the grid
        PopTypeList()
        ' After the re-sort, focus moves down one row so it stays on the moved type.
        gridviewTypes.FocusedRowHandle = curRow + 1

    End Sub


    Private Sub popDeptGrid()

    End Sub

End Class
