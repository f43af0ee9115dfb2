' Maintains the security catalogue behind this form: buttons registered against a screen and
' module, direct user access to those buttons, and per-user exclusions inside a group, with hover
' help attached to every control when the form loads. The module, screen and button grids drive
' each action, because their focused or selected rows supply the IDs that go into the inserts and
' deletes. One shared field, mySelRow, is reused as a scratch row handle by every handler, so each
' value must be read from a grid before the field is pointed at another grid. Deletes remove
' dependent access, group-button and exclusion rows along with the button or screen, and each
' handler then reloads the affected grid.
Imports System.Data.OleDb
Imports System.DateTime
Partial Public Class frmUserSecurity
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Registers a new button for the focused screen. It needs a focused screen row and non-blank
    ''' text and name. If the name is not found on the live form, the user must confirm before it is
    ''' added. Inserts are skipped when the same system name already exists for that screen.
    ''' </summary>
    Private Sub btnAddNewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewBtn.Click
        ' A negative row handle means no data row is focused, and the add is refused below.
        mySelRow = GridViewForms.FocusedRowHandle
        Dim ctrlExists As Boolean = True
        Dim formName As String = ""
        Dim doInsert As Boolean = False
        If mySelRow >= 0 Then
            formName = GridViewForms.GetRowCellValue(mySelRow, "Form Name").ToString
            If Trim(txtBtnText.Text) <> "" And Trim(cboxBtnName.Text) <> "" Then
                Dim myForm As Form = GetFormByName(formName)
                Dim myCtrl As Control = Nothing
                ' Any failure while finding the form or control counts as "control not found", so
                ' the user gets the confirm prompt rather than an unhandled error.
                Try
                    ctrlExists = DoesControlExist(myForm, cboxBtnName.Text)
                Catch ex As Exception
                    ctrlExists = False
                End Try
                If ctrlExists = False Then
                    ' A return of 1 from cMsgBox is treated as the first button, "Yes".
                    If cMsgBox("Yes", "No", "The Button Name you have entered cannot be found on the Form you are trying to add to. Do you want to Add it anyway?.", "Error", False, False) = 1 Then
                        doInsert = True
                    Else
                        doInsert = False
                    End If
                Else
                    doInsert = True
                End If
                If doInsert = True Then
                    ' The form ID must be read here, because the next line repoints mySelRow at
                    ' the module grid.
                    Dim formID As String = GridViewForms.GetRowCellValue(mySelRow, "ID").ToString
                    mySelRow = GridViewModules.FocusedRowHandle
                    Dim modID As String = GridViewModules.GetRowCellValue(mySelRow, "ID").ToString

                    Dim Flds As String = "SYSID,bBUTTONNAME,bBUTTONSYSNAME,fFORMID,fMODULEID"
                    ' Values follow the order of Flds: new seed, two quoted texts, then the form
                    ' and module IDs unquoted as numbers. With seed 501, text Save, name btnSave,
                    ' form 12 and module 3, and CheckString leaving the texts unchanged, the
                    ' result is 501,'Save','btnSave',12,3.
                    Dim Vals As String = GetNewSeed(myDad) & ",'" & CheckString(txtBtnText.Text) & "','" & CheckString(cboxBtnName.Text) & "'," & formID & "," & modID
                    Try
                        ' Duplicates are keyed on system name plus form only. The same control may
                        ' be registered on different screens, and two buttons on one screen may
                        ' share display text.
                        If Exists("SYSID", "s3SECURITYBUTTONS", "bBUTTONSYSNAME='" & CheckString(cboxBtnName.Text) & "' AND fFORMID=" & formID) = False Then
                            SaveData("s3SECURITYBUTTONS", Flds, Vals)
                            PopBtnsForScreen(modID, formID)
                            ' Only the entry fields are reset after a successful add; the name
                            ' dropdown keeps its loaded items.
                            txtBtnText.Text = ""
                            cboxBtnName.Text = ""
                            txtBtnText.Focus()
                        Else
                            cMsgBoxOK("Ok", "The Button you are trying to Add already Exists for this Screen. Please try again.", "Exists", False, False)
                            txtBtnText.Focus()
                            txtBtnText.SelectAll()
                        End If
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was an Error Adding the New Button.", "Error", False, False)
                    End Try
                End If
            Else
                cMsgBoxOK("Ok", "New Button Text and Name cannot be Blank.", "Blank Data", False, False)
                txtBtnText.Focus()
            End If
        Else
            cMsgBoxOK("Ok", "Cannot Add the New Button as no Screen is Selected.", "Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Removes every selected button together with the user access, group-button and exclusion rows
    ''' that reference its ID. A failure on one row shows a message and the loop goes on to the next
    ''' selected row.
    ''' </summary>
    Private Sub btnDelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelBtn.Click
        If GridViewButtons.SelectedRowsCount > 0 Then
            If cMsgBox("Yes", "No", "This will Affect User & Group Security. Are you sure you want to Remove the Selected Buttons?", "Please Confirm", False, False) = 1 Then
                Dim i As Integer = 0
                Dim ID As String = ""
                For i = 0 To GridViewButtons.SelectedRowsCount - 1
                    ' Negative handles returned for non-data rows are skipped, so only real button
                    ' rows are deleted.
                    If GridViewButtons.GetSelectedRows(i) >= 0 Then
                        mySelRow = GridViewButtons.GetSelectedRows(i)
                        Try
                            ID = GridViewButtons.GetRowCellValue(mySelRow, "ID").ToString
                            DelData("s3SECURITYACCESS", "oOPTIONID=" & ID)
                            DelData("s3SECURITYBUTTONS", "SYSID=" & ID)
                            DelData("agUSERSECGROUPBTNS", "iBTNID=" & ID)
                            DelData("agUSERSECEX", "iBTNID=" & ID)
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "There was an Error in Removing the Button.", "Error", False, False)
                        End Try
                    End If
                Next
                ' After the loop, the list is reloaded for whatever module and screen rows are
                ' focused now. mySelRow is reused for each lookup in turn.
                Dim modID As String = ""
                Dim formID As String = ""
                mySelRow = GridViewModules.FocusedRowHandle
                modID = GridViewModules.GetRowCellValue(mySelRow, "ID").ToString
                mySelRow = GridViewForms.FocusedRowHandle
                formID = GridViewForms.GetRowCellValue(mySelRow, "ID").ToString
                PopBtnsForScreen(modID, formID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and adds the names of leaf controls only. A container
    ''' that has children is descended into but not listed, so a panel holding two buttons
    ''' contributes the two button names and not its own. A container with no children counts as a
    ''' leaf and is listed.
    ''' </summary>
    Private Sub PopBtnsForForm(ByVal myMainControl As Control)
        Dim myCtrl As Control
        For Each myCtrl In myMainControl.Controls
            If myCtrl.Controls.Count > 0 Then
                PopBtnsForForm(myCtrl)
            Else
                cboxBtnName.Properties.Items.Add(myCtrl.Name)
            End If
        Next
    End Sub

    Private Sub cboxFormName_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboxFormName.ButtonPressed
        PopOpenForms(sender)
    End Sub

    Private Sub cboxFormName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxFormName.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Fills the button-name dropdown from the focused screen's live form, then opens it. The list
    ''' is filled only while it holds no items, so names loaded for one screen remain until the list
    ''' is emptied. Any error ends the handler silently without showing the popup.
    ''' </summary>
    Private Sub cboxBtnName_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboxBtnName.ButtonPressed
        mySelRow = GridViewForms.FocusedRowHandle
        If mySelRow >= 0 Then
            Try
                Dim myForm As Form = GetFormByName(GridViewForms.GetRowCellValue(mySelRow, "Form Name").ToString)
                If cboxBtnName.Properties.Items.Count = 0 Then
                    ' A wait cursor is shown because the recursive walk can be slow on forms with
                    ' many nested controls.
                    Windows.Forms.Cursor.Current = Cursors.WaitCursor
                    PopBtnsForForm(myForm)
                    Windows.Forms.Cursor.Current = Cursors.Default
                End If
                cboxBtnName.ShowPopup()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub cboxBtnName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxBtnName.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Removes each selected screen. For every button on the screen, it first deletes that button's
    ''' access, group-button and exclusion rows, then deletes the screen row and all its buttons.
    ''' The dependents go first because the button IDs are read from s3SECURITYBUTTONS, which is
    ''' cleared afterwards.
    ''' </summary>
    Private Sub btnDelScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelScreen.Click
        If GridViewForms.SelectedRowsCount > 0 Then
            If cMsgBox("Yes", "No", "This will Affect User & Group Security and Remove all Buttons within the Screen. Are you sure you want to Remove the Selected Screen?", "Please Confirm", False, False) = 1 Then
                Dim i As Integer = 0
                Dim formID As String = ""
                For i = 0 To GridViewForms.SelectedRowsCount - 1
                    If GridViewForms.GetSelectedRows(i) >= 0 Then
                        mySelRow = GridViewForms.GetSelectedRows(i)
                        Dim btnRS As ADODB.Recordset = New ADODB.Recordset
                        Try
                            formID = GridViewForms.GetRowCellValue(mySelRow, "ID").ToString
                            Dim sQRY As String = "SELECT * FROM s3SECURITYBUTTONS WHERE fFORMID=" & formID
                            ' A keyset cursor is used so that RecordCount gives a real count; an
                            ' ADO forward-only cursor reports -1.
                            btnRS.Open(sQRY, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                            If btnRS.RecordCount > 0 Then
                                btnRS.MoveFirst()
                                While btnRS.EOF = False
                                    DelData("s3SECURITYACCESS", "oOPTIONID=" & btnRS.Fields("SYSID").Value.ToString)
                                    DelData("agUSERSECGROUPBTNS", "iBTNID=" & btnRS.Fields("SYSID").Value.ToString)
                                    DelData("agUSERSECEX", "iBTNID=" & btnRS.Fields("SYSID").Value.ToString)
                                    btnRS.MoveNext()
                                End While
                            End If
                            ' The recordset is closed before the button rows it read are deleted.
                            btnRS.Close()
                            DelData("s3SECURITYFORMS", "SYSID=" & formID)
                            DelData("s3SECURITYBUTTONS", "fFORMID=" & formID)
                        Catch ex As Exception
                            ' The recordset is closed only if its state shows it open, because the
                            ' failure may have happened before Open succeeded.
                            If (btnRS.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then btnRS.Close()
                            cMsgBoxOK("Ok", "There was an Error in Removing the Screen.", "Error", False, False)
                        End Try
                    End If
                Next
                Dim modID As String = ""
                mySelRow = GridViewModules.FocusedRowHandle
                modID = GridViewModules.GetRowCellValue(mySelRow, "ID").ToString
                ' The screen list is reloaded for the module still focused.
                PopScreens(modID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the typed user name and lists the buttons that user has been granted directly.
    ''' GetID returning 0 is taken to mean no such user. The inner joins drop any access row whose
    ''' button, screen or module row is missing.
    ''' </summary>
    Private Sub btnShowAccess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAccess.Click
        Dim sQRY As String = ""
        Dim userID As Long = GetID("SYSID", "s3USER", "USERNAME='" & CheckString(cboxUser.Text) & "'", myDad)
        If userID <> 0 Then
            GroupControl7.Text = "Buttons User " & cboxUser.Text & " Can Access"
            sQRY = "SELECT s3SECURITYACCESS.SYSID AS ID, s3SECURITYMODULES.mMODULENAME as [Module], s3SECURITYFORMS.sSCREENNAME AS [Screen Name], "
            sQRY = sQRY & "s3SECURITYBUTTONS.bBUTTONNAME AS [Button Text] "
            sQRY = sQRY & "FROM s3SECURITYACCESS INNER JOIN "
            sQRY = sQRY & "s3SECURITYBUTTONS ON s3SECURITYACCESS.oOPTIONID = s3SECURITYBUTTONS.SYSID INNER JOIN "
            sQRY = sQRY & "s3SECURITYFORMS ON s3SECURITYBUTTONS.fFORMID = s3SECURITYFORMS.SYSID INNER JOIN "
            ' The WHERE clause filters on s3SECURITYACCESS.USERID, so only direct grants appear
            ' here, not access gained through groups.
            sQRY = sQRY & "s3SECURITYMODULES ON s3SECURITYBUTTONS.fMODULEID = s3SECURITYMODULES.SYSID WHERE USERID=" & userID.ToString
            sQRY = sQRY & " ORDER BY mMODULENAME,sSCREENNAME,bBUTTONNAME"
            Dim dtar As New OleDbDataAdapter(sQRY, myDad.myOleConnection)
            Dim ds As New DataTable("UserBtns")
            dtar.Fill(ds)
            GridUserBtns.DataSource = ds
            ' Column indexes follow the SELECT order: ID, Module, Screen Name, Button Text. ID is
            ' hidden but still read by the remove handler.
            GridViewUserBtns.Columns(0).Visible = False
            GridViewUserBtns.Columns(1).Width = 150
            GridViewUserBtns.Columns(2).Width = 150
            GridViewUserBtns.Columns(3).Width = 150
        Else
            ' Binding an empty table clears any list left from an earlier user.
            Dim ds As New DataTable("Clear")
            GridUserBtns.DataSource = ds
            GroupControl7.Text = ""
            cMsgBoxOK("Ok", "User Name does not exist.", "User Name Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Grants the typed user access to each selected button, skipping buttons already granted. It
    ''' reports skips once after the loop, not per row.
    ''' </summary>
    Private Sub btnAddToUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToUser.Click
        If GridViewButtons.SelectedRowsCount > 0 Then
            Dim i As Integer = 0
            Dim ID As String = ""
            Dim userID As Long = GetID("SYSID", "s3USER", "USERNAME='" & CheckString(cboxUser.Text) & "'", myDad)
            Dim ExistsSome As Boolean = False
            If userID <> 0 Then
                For i = 0 To GridViewButtons.SelectedRowsCount - 1
                    If GridViewButtons.GetSelectedRows(i) >= 0 Then
                        mySelRow = GridViewButtons.GetSelectedRows(i)
                        Try
                            ID = GridViewButtons.GetRowCellValue(mySelRow, "ID").ToString
                            ' The duplicate test is per user and button, so each pair has at most
                            ' one access row when added through this path.
                            If Exists("SYSID", "s3SECURITYACCESS", "oOPTIONID=" & ID & " AND USERID=" & userID.ToString) = False Then
                                Dim Flds As String = "SYSID,USERID,oOPTIONID"
                                Dim Vals As String = GetNewSeed(myDad) & "," & userID.ToString & "," & ID
                                SaveData("s3SECURITYACCESS", Flds, Vals)
                            Else
                                ExistsSome = True
                            End If
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "There was an Error Adding the Button to the User.", "Error", False, False)
                        End Try
                    End If
                Next
                ' Re-running the show handler resolves the user again and reloads the grid so it
                ' includes the new grants.
                btnShowAccess.PerformClick()
                If ExistsSome = True Then
                    cMsgBoxOK("Ok", "Some Buttons were not Added as the User already has Access.", "Exists", False, False)
                End If
            Else
                cMsgBoxOK("Ok", "User Name does not exist.", "User Name Error", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes direct access grants selected in the user's list. The ID column here is the
    ''' s3SECURITYACCESS SYSID from the show query, so only the grant row is deleted and the button
    ''' itself stays.
    ''' </summary>
    Private Sub btnRemoveFromUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveFromUser.Click
        If GridViewUserBtns.SelectedRowsCount > 0 Then
            If cMsgBox("Yes", "No", "This will only affect User Security. Are you sure you want to Remove Access to the Selected Buttons?", "Please Confirm", False, False) = 1 Then
                Dim i As Integer = 0
                Dim ID As String = ""
                For i = 0 To GridViewUserBtns.SelectedRowsCount - 1
                    If GridViewUserBtns.GetSelectedRows(i) >= 0 Then
                        mySelRow = GridViewUserBtns.GetSelectedRows(i)
                        Try
                            ID = GridViewUserBtns.GetRowCellValue(mySelRow, "ID").ToString
                            DelData("s3SECURITYACCESS", "SYSID=" & ID)
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "There was an Error in Removing the Button from the User.", "Error", False, False)
                        End Try
                    End If
                Next
                btnShowAccess.PerformClick()
            End If
        End If
    End Sub

    Private Sub cboxUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxUser.KeyDown
        ' Pressing Enter in the user box acts the same as clicking the show-access button.
        If e.KeyCode = Keys.Enter Then
            btnShowAccess.PerformClick()
        End If
    End Sub

    Private Sub cboxUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxUser.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' When the focused group changes, the group's buttons are reloaded first. Exclusions are then
    ''' loaded only if both a user row and a group row are focused; an empty ID string marks a
    ''' missing focus.
    ''' </summary>
    Private Sub GridViewGroupsForUser_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewGroupsForUser.FocusedRowChanged
        GetButtonsForGroup1()
        Dim userID As String = ""
        Dim userName As String = ""
        Dim groupID As String = ""
        Dim GroupName As String = ""

        mySelRow = GridViewUsers.FocusedRowHandle
        If mySelRow >= 0 Then
            userID = GridViewUsers.GetRowCellValue(mySelRow, "ID").ToString
            userName = GridViewUsers.GetRowCellValue(mySelRow, "User").ToString
        End If

        mySelRow = GridViewGroupsForUser.FocusedRowHandle
        If mySelRow >= 0 Then
            groupID = GridViewGroupsForUser.GetRowCellValue(mySelRow, "ID").ToString
            GroupName = GridViewGroupsForUser.GetRowCellValue(mySelRow, "Group Name").ToString
        End If

        If userID <> "" And groupID <> "" Then
            GetExclusions(userID, groupID, userName, GroupName)
        End If
    End Sub

    ''' <summary>
    ''' Adds exclusions so that the focused user in the focused group loses each selected group
    ''' button. Any row that already has an exclusion for the same user, group and button is
    ''' skipped. The exclusion list is then reloaded.
    ''' </summary>
    Private Sub btnEx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEx.Click
        If GridViewBtnsForGroup.SelectedRowsCount > 0 Then

            mySelRow = GridViewUsers.FocusedRowHandle
            Dim userID As String = GridViewUsers.GetRowCellValue(mySelRow, "ID").ToString
            Dim userName As String = GridViewUsers.GetRowCellValue(mySelRow, "User").ToString

            mySelRow = GridViewGroupsForUser.FocusedRowHandle
            Dim groupID As String = GridViewGroupsForUser.GetRowCellValue(mySelRow, "ID").ToString
            Dim GroupName As String = GridViewGroupsForUser.GetRowCellValue(mySelRow, "Group Name").ToString

            Dim i As Integer = 0
            Dim ID As String = ""
            ' The fields are the exclusion key, user ID, group ID and button ID, and Vals below is
            ' built in the same order.
            Dim Flds As String = "SYSUSERSECEX,iUSERID,SYSUSERSECGROUPS,iBTNID"
            Dim Vals As String = ""
            Dim ExistsSome As Boolean = False
            For i = 0 To GridViewBtnsForGroup.SelectedRowsCount - 1
                mySelRow = GridViewBtnsForGroup.GetSelectedRows(i)
                ID = GridViewBtnsForGroup.GetRowCellValue(mySelRow, "ID").ToString
                Vals = GetNewSeed(myDad) & "," & userID & "," & groupID & "," & ID
                ' Duplicates are detected on the user, group and button triple, not on the
                ' generated key.
                If Exists("SYSUSERSECEX", "agUSERSECEX", "iUSERID=" & userID & " AND SYSUSERSECGROUPS=" & groupID & " AND iBTNID=" & ID) = False Then
                    Try
                        SaveData("agUSERSECEX", Flds, Vals)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was an Error in Adding the Exclusion button to the User.", "Error", False, False)
                    End Try
                Else
                    ExistsSome = True
                End If
            Next
            ' Refreshes the exclusion list with the same user and group that were used for the
            ' inserts.
            GetExclusions(userID, groupID, userName, GroupName)
            If ExistsSome = True Then
                cMsgBoxOK("Ok", "Some Buttons were not excluded as the User has already been excluded from them.", "Exists", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected exclusion rows by their SYSUSERSECEX key, taken from the exclusion
    ''' grid's ID column, after confirmation. It then reloads the exclusions for the focused user
    ''' and group.
    ''' </summary>
    Private Sub btnRemoveEx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveEx.Click
        If GridViewUserEx.SelectedRowsCount > 0 Then

            If cMsgBox("Yes", "No", "Are you sure you want to Remove the Selected Exclusions from the User in the Group?", "Please Confirm", False, False) = 1 Then
                ' The user and group are read before the loop, because the loop repoints mySelRow
                ' at the exclusion grid.
                mySelRow = GridViewUsers.FocusedRowHandle
                Dim userID As String = GridViewUsers.GetRowCellValue(mySelRow, "ID").ToString
                Dim userName As String = GridViewUsers.GetRowCellValue(mySelRow, "User").ToString

                mySelRow = GridViewGroupsForUser.FocusedRowHandle
                Dim groupID As String = GridViewGroupsForUser.GetRowCellValue(mySelRow, "ID").ToString
                Dim GroupName As String = GridViewGroupsForUser.GetRowCellValue(mySelRow, "Group Name").ToString

                Dim i As Integer = 0
                Dim ID As String = ""
                For i = 0 To GridViewUserEx.SelectedRowsCount - 1
                    If GridViewUserEx.GetSelectedRows(i) >= 0 Then
                        mySelRow = GridViewUserEx.GetSelectedRows(i)
                        ID = GridViewUserEx.GetRowCellValue(mySelRow, "ID").ToString
                        Try
                            DelData("agUSERSECEX", "SYSUSERSECEX=" & ID)
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "There was an Error in Removing the Exclusion from the User.", "Error", False, False)
                        End Try
                    End If
                Next
                GetExclusions(userID, groupID, userName, GroupName)
            End If
        End If
    End Sub

    Private Sub GridButtons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridButtons.Click
    End Sub

    Private Sub GridViewButtons_BeforeLeaveRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowAllowEventArgs) Handles GridViewButtons.BeforeLeaveRow
    End Sub

    Private Sub GridViewButtons_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewButtons.FocusedRowChanged
    End Sub

    Private Sub GridViewButtons_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridViewButtons.MouseDown
    End Sub

    Private Sub GridViewButtons_SelectionChanged(ByVal sender As System.Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles GridViewButtons.SelectionChanged
    End Sub
    ''' <summary>
    ''' Shows help for the hovered control. Text and Name are read by late binding on Object. A
    ''' sender without a Text property, or with empty text, falls back to the caption "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Val2Disp As String
        Try
            Val2Disp = sender.text
        Catch ex As Exception
            Val2Disp = "Help"
        End Try
        If Val2Disp = "" Then Val2Disp = "Help"

        ShowHelp(Me.Name, sender.Name, myDad, Val2Disp, Nothing)
    End Sub
    ''' <summary>
    ''' Attaches DoHelp to MouseHover on every descendant control, containers included, recursing
    ''' into children before hooking the parent. This differs from PopBtnsForForm, which lists
    ''' leaves only.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim Cont As Control
        For Each Cont In ParentCont.Controls
            If Cont.Controls.Count > 0 Then
                ItterateControls(Cont)
            End If
            Try
                AddHandler Cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try

        Next
    End Sub
    ''' <summary>
    ''' Help hooks are wired once at load. Calling ItterateControls again would attach a second
    ''' handler, and help would fire twice per hover.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
