' Maintains the security setup shown on this form: it fills DevExpress grids with the buttons
' granted to groups, with one user's exclusions and with the full button catalogue, and it adds or
' removes modules, screens and group-to-button links. Every grid loader runs an OLE DB query whose
' columns come out as ID, Module, Screen and Button Name, so handlers read the hidden ID column by
' that caption. Focus-change handlers on the module, screen, user and group grids drive the
' loaders, and the add and remove handlers reload the affected grid on their success path. The
' shared field mySelRow is overwritten by most methods, so its value only holds right after it is
' assigned.
Partial Public Class frmUserSecurity
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Loads the agUSERSECEX exclusion rows for one user within one group into GridUserEx. The two
    ''' IDs bind to the positional ? placeholders in the order the parameters are added, because OLE
    ''' DB ignores the @ names; swapping the two AddWithValue lines would swap user and group.
    ''' </summary>
    Private Sub GetExclusions(ByVal myUserID As String, ByVal myGroupID As String, ByVal myUserName As String, ByVal myGroupName As String)
        GroupControl9.Text = "Exclusions for User " & myUserName & " in Group " & myGroupName

        Dim myAdapter As OleDb.OleDbDataAdapter
        Dim myTable As DataTable
        Dim mySQL As String = ""

        ' The nested joins keep every exclusion row even when its button, screen or module record
        ' is missing, so such a row shows blank names instead of vanishing. Here the module is
        ' reached through the screen's mMODULEID, while the group queries below use the button's
        ' own fMODULEID.
        mySQL = "SELECT agUSERSECEX.SYSUSERSECEX AS ID, s3SECURITYMODULES.mMODULENAME AS Module, s3SECURITYFORMS.sSCREENNAME AS Screen, "
        mySQL &= "s3SECURITYBUTTONS.bBUTTONNAME AS [Button Name] "
        mySQL &= "FROM s3SECURITYBUTTONS RIGHT OUTER JOIN "
        mySQL &= "agUSERSECEX LEFT OUTER JOIN "
        mySQL &= "agUSERSECGROUPS ON agUSERSECEX.SYSUSERSECGROUPS = agUSERSECGROUPS.SYSUSERSECGROUPS ON "
        mySQL &= "s3SECURITYBUTTONS.SYSID = agUSERSECEX.iBTNID LEFT OUTER JOIN "
        mySQL &= "s3SECURITYMODULES RIGHT OUTER JOIN "
        mySQL &= "s3SECURITYFORMS ON s3SECURITYMODULES.SYSID = s3SECURITYFORMS.mMODULEID ON "
        mySQL &= "s3SECURITYBUTTONS.fFORMID = s3SECURITYFORMS.SYSID "
        mySQL &= "WHERE agUSERSECEX.iUSERID = ? AND agUSERSECEX.SYSUSERSECGROUPS=?"
        mySQL &= " ORDER BY Module, Screen, [Button Name]"

        myAdapter = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
        myAdapter.SelectCommand.Parameters.AddWithValue("@UserID", myUserID)
        myAdapter.SelectCommand.Parameters.AddWithValue("@GroupID", myGroupID)
        myTable = New DataTable("GroupItems")
        ' Fill opens the connection if it is closed and returns it to that state afterwards, so
        ' the caller does not manage it.
        myAdapter.Fill(myTable)
        GridUserEx.DataSource = myTable
        ' Column 0 is the ID alias; hiding it keeps it out of view while GetRowCellValue can still
        ' read it. Columns 1 to 3 are Module, Screen and Button Name.
        GridViewUserEx.Columns(0).Visible = False
        GridViewUserEx.Columns(1).Width = 150
        GridViewUserEx.Columns(2).Width = 150
        GridViewUserEx.Columns(3).Width = 150
    End Sub

    ''' <summary>
    ''' Lists the buttons granted to the group focused in GridViewSecAccGroups. With no focused row
    ''' (handle below zero) nothing happens and the previous list stays. The ID shown here is the
    ''' button SYSID, which btnRemoveSecAcc_Click reads back to build its delete conditions.
    ''' </summary>
    Private Sub GetButtonsForGroup()
        mySelRow = GridViewSecAccGroups.FocusedRowHandle
        If mySelRow >= 0 Then
            gcGroupSecAcc.Text = "The Group " & GridViewSecAccGroups.GetRowCellValue(mySelRow, "Group Name").ToString & " can access these buttons"
            Dim myAdapter As OleDb.OleDbDataAdapter
            Dim myTable As DataTable
            Dim mySQL As String = ""
            Dim myGroupID As String = GridViewSecAccGroups.GetRowCellValue(mySelRow, "ID").ToString

            mySQL = "SELECT s3SECURITYBUTTONS.SYSID AS ID, s3SECURITYMODULES.mMODULENAME AS Module, s3SECURITYFORMS.sSCREENNAME AS Screen, "
            mySQL &= "s3SECURITYBUTTONS.bBUTTONNAME AS [Button Name] "
            ' The RIGHT OUTER JOIN keeps every grant row in agUSERSECGROUPBTNS, even one whose
            ' button no longer exists; such a row would carry a null ID and blank names.
            mySQL &= "FROM  s3SECURITYBUTTONS RIGHT OUTER JOIN "
            mySQL &= "agUSERSECGROUPBTNS ON s3SECURITYBUTTONS.SYSID = agUSERSECGROUPBTNS.iBTNID LEFT OUTER JOIN "
            mySQL &= "s3SECURITYFORMS ON s3SECURITYBUTTONS.fFORMID = s3SECURITYFORMS.SYSID LEFT OUTER JOIN "
            mySQL &= "s3SECURITYMODULES ON s3SECURITYBUTTONS.fMODULEID = s3SECURITYMODULES.SYSID "
            mySQL &= "WHERE agUSERSECGROUPBTNS.SYSUSERSECGROUPS = ?"
            mySQL &= " ORDER BY Module, Screen, [Button Name]"

            myAdapter = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
            myAdapter.SelectCommand.Parameters.AddWithValue("@GroupID", myGroupID)
            myTable = New DataTable("GroupItems")
            myAdapter.Fill(myTable)
            GridSecAccItems.DataSource = myTable
            GridViewSecAccItems.Columns(0).Visible = False
            GridViewSecAccItems.Columns(1).Width = 150
            GridViewSecAccItems.Columns(2).Width = 150
            GridViewSecAccItems.Columns(3).Width = 150
        End If
    End Sub

    ''' <summary>
    ''' Runs the same query as GetButtonsForGroup, but driven by GridViewGroupsForUser and shown in
    ''' GridBtnsForGroup. Unlike that method it empties the grid when no row is focused, so buttons
    ''' of a previously focused group do not stay visible.
    ''' </summary>
    Private Sub GetButtonsForGroup1()
        mySelRow = GridViewGroupsForUser.FocusedRowHandle
        If mySelRow >= 0 Then
            GroupControl8.Text = "The Group " & GridViewGroupsForUser.GetRowCellValue(mySelRow, "Group Name").ToString & " can access these buttons"
            Dim myAdapter As OleDb.OleDbDataAdapter
            Dim myTable As DataTable
            Dim mySQL As String = ""
            Dim myGroupID As String = GridViewGroupsForUser.GetRowCellValue(mySelRow, "ID").ToString

            mySQL = "SELECT s3SECURITYBUTTONS.SYSID AS ID, s3SECURITYMODULES.mMODULENAME AS Module, s3SECURITYFORMS.sSCREENNAME AS Screen, "
            mySQL &= "s3SECURITYBUTTONS.bBUTTONNAME AS [Button Name] "
            mySQL &= "FROM  s3SECURITYBUTTONS RIGHT OUTER JOIN "
            mySQL &= "agUSERSECGROUPBTNS ON s3SECURITYBUTTONS.SYSID = agUSERSECGROUPBTNS.iBTNID LEFT OUTER JOIN "
            mySQL &= "s3SECURITYFORMS ON s3SECURITYBUTTONS.fFORMID = s3SECURITYFORMS.SYSID LEFT OUTER JOIN "
            mySQL &= "s3SECURITYMODULES ON s3SECURITYBUTTONS.fMODULEID = s3SECURITYMODULES.SYSID "
            mySQL &= "WHERE agUSERSECGROUPBTNS.SYSUSERSECGROUPS = ?"
            mySQL &= " ORDER BY Module, Screen, [Button Name]"

            myAdapter = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
            myAdapter.SelectCommand.Parameters.AddWithValue("@GroupID", myGroupID)
            myTable = New DataTable("GroupItems")
            myAdapter.Fill(myTable)
            GridBtnsForGroup.DataSource = myTable
            GridViewBtnsForGroup.Columns(0).Visible = False
            GridViewBtnsForGroup.Columns(1).Width = 150
            GridViewBtnsForGroup.Columns(2).Width = 150
            GridViewBtnsForGroup.Columns(3).Width = 150
        Else
            ' Binding a table with no columns empties the grid; the width lines are skipped here
            ' because there are no columns to index.
            Dim myTable As New DataTable("Clear")
            GridBtnsForGroup.DataSource = myTable
        End If
    End Sub

    ''' <summary>
    ''' Loads every defined button into GridSecAccAllBtns, the source list for
    ''' btnAddBtnToGroup_Click. The LEFT joins keep buttons that have no matching screen or module,
    ''' showing them with blank names.
    ''' </summary>
    Private Sub GetAllButtons()
        Dim myAdapter As OleDb.OleDbDataAdapter
        Dim myTable As DataTable
        Dim mySQL As String = ""

        mySQL = "SELECT s3SECURITYBUTTONS.SYSID AS ID, s3SECURITYMODULES.mMODULENAME AS Module, s3SECURITYFORMS.sSCREENNAME AS Screen, "
        mySQL &= "s3SECURITYBUTTONS.bBUTTONNAME AS [Button Name] "
        mySQL &= "FROM s3SECURITYBUTTONS LEFT OUTER JOIN "
        mySQL &= "s3SECURITYFORMS ON s3SECURITYBUTTONS.fFORMID = s3SECURITYFORMS.SYSID LEFT OUTER JOIN "
        mySQL &= "s3SECURITYMODULES ON s3SECURITYBUTTONS.fMODULEID = s3SECURITYMODULES.SYSID "
        mySQL &= "ORDER BY Module, Screen, [Button Name]"

        myAdapter = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
        myTable = New DataTable("GroupItems")
        myAdapter.Fill(myTable)
        GridSecAccAllBtns.DataSource = myTable
        GridViewSecAccAllBtns.Columns(0).Visible = False
        GridViewSecAccAllBtns.Columns(1).Width = 150
        GridViewSecAccAllBtns.Columns(2).Width = 150
        GridViewSecAccAllBtns.Columns(3).Width = 150
    End Sub

    ''' <summary>
    ''' Removes the focused group's access to each selected button, deleting both the grant in
    ''' agUSERSECGROUPBTNS and any per-user exclusions in agUSERSECEX for the same group and button,
    ''' so no exclusion outlives its grant. Each button is handled in its own Try, so one failure
    ''' shows a message and the loop goes on with the next.
    ''' </summary>
    Private Sub btnRemoveSecAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveSecAcc.Click
        If GridViewSecAccItems.SelectedRowsCount > 0 Then
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Remove Access to the Selected Buttons for the Group?", "Please Confirm", False, False) = 1 Then
                Dim myCount As Integer = 0
                ' Captured once before the loop because mySelRow is reused for each selected
                ' button row.
                Dim myGroupRow As Integer = GridViewSecAccGroups.FocusedRowHandle
                For myCount = 0 To GridViewSecAccItems.SelectedRowsCount - 1
                    ' Negative handles in the selection belong to grouping rows, not data rows,
                    ' and are skipped.
                    If GridViewSecAccItems.GetSelectedRows()(myCount) >= 0 Then
                        mySelRow = GridViewSecAccItems.GetSelectedRows()(myCount)
                        Try
                            DelData("agUSERSECGROUPBTNS", "SYSUSERSECGROUPS=" & GridViewSecAccGroups.GetRowCellValue(myGroupRow, "ID").ToString & _
                                    " AND iBTNID=" & GridViewSecAccItems.GetRowCellValue(mySelRow, "ID").ToString)

                            DelData("agUSERSECEX", "SYSUSERSECGROUPS=" & GridViewSecAccGroups.GetRowCellValue(myGroupRow, "ID").ToString & _
                                    " AND iBTNID=" & GridViewSecAccItems.GetRowCellValue(mySelRow, "ID").ToString)
                        Catch ex As Exception
                            s3GBCode.cMsgBoxOK("Ok", "There was an Error in Removing Access to the Button for the Group.", "Error", False, False)
                        End Try
                    End If
                Next
                ' Runs once after the loop, even when some deletes failed, so the grid shows what
                ' is left in the database.
                GetButtonsForGroup()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Grants the focused group access to each button selected in the all-buttons grid. Exists
    ''' checks agUSERSECGROUPBTNS for the same group and button pair; an existing pair is skipped
    ''' and only flagged through myExists, so one summary message follows the loop instead of one
    ''' per button.
    ''' </summary>
    Private Sub btnAddBtnToGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBtnToGroup.Click
        mySelRow = GridViewSecAccGroups.FocusedRowHandle
        If mySelRow >= 0 Then
            If GridViewSecAccAllBtns.SelectedRowsCount > 0 Then
                Dim myGroupID As String = GridViewSecAccGroups.GetRowCellValue(mySelRow, "ID").ToString
                Dim myBtnID As String = ""
                Dim myCount As Integer = 0
                Dim myExists As Boolean = False
                ' Field order must match myValues: a new seed as row key, then group ID, then
                ' button ID; e.g. seed 5012, group 7 and button 42 give 5012,7,42.
                Dim myFields As String = "SYSUSERSECGROUPBTNS,SYSUSERSECGROUPS,iBTNID"
                Dim myValues As String = ""
                For myCount = 0 To GridViewSecAccAllBtns.SelectedRowsCount - 1
                    If GridViewSecAccAllBtns.GetSelectedRows()(myCount) >= 0 Then
                        ' mySelRow moves from the group row to a button row here; the group was
                        ' already copied into myGroupID, so it is not read again.
                        mySelRow = GridViewSecAccAllBtns.GetSelectedRows()(myCount)
                        myBtnID = GridViewSecAccAllBtns.GetRowCellValue(mySelRow, "ID").ToString
                        Try
                            If Not Exists("SYSUSERSECGROUPBTNS", "agUSERSECGROUPBTNS", "SYSUSERSECGROUPS=" & myGroupID & " AND iBTNID=" & myBtnID) Then
                                myValues = s3GBCode.GetNewSeed(myDad).ToString & "," & myGroupID & "," & myBtnID
                                SaveData("agUSERSECGROUPBTNS", myFields, myValues)
                            Else
                                myExists = True
                            End If
                        Catch ex As Exception
                            s3GBCode.cMsgBoxOK("Ok", "There was an Error in Adding the Button to the Group.", "Error", False, False)
                        End Try
                    End If
                Next
                GetButtonsForGroup()
                If myExists = True Then s3GBCode.cMsgBoxOK("Ok", "Some Buttons were not Added as the Above Group already has Access.", "Exists", False, False)
            End If
        Else
            s3GBCode.cMsgBoxOK("Ok", "Cannot Add Selected Buttons as no Group is Selected.", "Error", False, False)
        End If
    End Sub

    Private Sub LabelControl3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelControl3.Click

    End Sub

    Private Sub LabelControl3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelControl3.DoubleClick
        RibSec.Visible = Not RibSec.Visible
    End Sub

    Private Sub RibbonPageGroup2_CaptionButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonPageGroupEventArgs) Handles RibbonPageGroup2.CaptionButtonClick

    End Sub

    ''' <summary>
    ''' Screens reload only while a module is focused; when focus leaves all rows the screens grid
    ''' keeps its previous content.
    ''' </summary>
    Private Sub GridViewModules_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewModules.FocusedRowChanged
        mySelRow = GridViewModules.FocusedRowHandle
        If mySelRow >= 0 Then
            PopScreens(GridViewModules.GetRowCellValue(mySelRow, "ID").ToString)
        End If
    End Sub

    ''' <summary>
    ''' The button-name combo is cleared on every call, before deciding whether anything is loaded.
    ''' </summary>
    Private Sub GridViewForms_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewForms.FocusedRowChanged
        Dim myModID As String = ""
        Dim myScreenID As String = ""
        cboxBtnName.Properties.Items.Clear()
        mySelRow = GridViewModules.FocusedRowHandle
        If mySelRow >= 0 Then
            myModID = GridViewModules.GetRowCellValue(mySelRow, "ID").ToString
        End If
        mySelRow = GridViewForms.FocusedRowHandle
        If mySelRow >= 0 Then
            myScreenID = GridViewForms.GetRowCellValue(mySelRow, "ID").ToString
        End If
        ' An empty string marks a grid that had no focused row, so buttons load only when both a
        ' module and a screen are focused.
        If myModID <> "" And myScreenID <> "" Then
            PopBtnsForScreen(myModID, myScreenID)
        End If
    End Sub

    Private Sub GridViewUsers_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewUsers.FocusedRowChanged
        GetGroupsForUser()
    End Sub

    ''' <summary>
    ''' Copies the focused group's name into txtNewGroup and lists that group's users by its hidden
    ''' ID.
    ''' </summary>
    Private Sub GridViewGroups_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewGroups.FocusedRowChanged
        mySelRow = GridViewGroups.FocusedRowHandle
        If mySelRow >= 0 Then
            txtNewGroup.Text = GridViewGroups.GetRowCellValue(mySelRow, "Group Name").ToString
            PopUsersInGroup(GridViewGroups.GetRowCellValue(mySelRow, "ID").ToString)
        End If
    End Sub

    Private Sub GridViewSecAccGroups_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewSecAccGroups.FocusedRowChanged
        GetButtonsForGroup()
    End Sub

    ''' <summary>
    ''' Adds a module after checking by name that none exists. The name goes through
    ''' s3GBCode.CheckString for both the insert and the existence check, so both use the same text.
    ''' A blank or whitespace-only name never reaches the database.
    ''' </summary>
    Private Sub btnAddNewMod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewMod.Click
        If Trim(txtMod.Text) <> "" Then
            Dim myFields As String = "SYSID,mMODULENAME"
            ' A comma-separated fragment in myFields order with the name in single quotes; e.g.
            ' seed 900 and name Sales give 900,'Sales'.
            Dim myValues As String = s3GBCode.GetNewSeed(myDad).ToString & ",'" & s3GBCode.CheckString(txtMod.Text) & "'"
            Try
                If Not Exists("SYSID", "s3SECURITYMODULES", "mMODULENAME='" & s3GBCode.CheckString(txtMod.Text) & "'") Then
                    SaveData("s3SECURITYMODULES", myFields, myValues)
                    PopModules()
                    txtMod.Text = ""
                    txtMod.Focus()
                Else
                    s3GBCode.cMsgBoxOK("Ok", "The Module you are trying to Add already Exists. Please try again.", "Exists", False, False)
                    txtMod.Focus()
                    txtMod.SelectAll()
                End If
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "There was an Error Adding the New Module.", "Error", False, False)
            End Try
        Else
            s3GBCode.cMsgBoxOK("Ok", "New Module Name cannot be Blank.", "Blank Data", False, False)
            txtMod.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Removes each selected module and everything under it. For each of the module's buttons it
    ''' deletes the rows in s3SECURITYACCESS, agUSERSECGROUPBTNS and agUSERSECEX that reference it,
    ''' then deletes the module, its screens and its buttons. The recordset pass must come first,
    ''' because the button IDs cannot be found once s3SECURITYBUTTONS rows are gone.
    ''' </summary>
    Private Sub btnDelMod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelMod.Click
        If GridViewModules.SelectedRowsCount > 0 Then
            If s3GBCode.cMsgBox("Yes", "No", "This will Affect User & Group Security and Remove All Access to the Module. Are you sure you want to Remove the Selected Module?", "Please Confirm", False, False) = 1 Then
                Dim myCount As Integer = 0
                Dim myID As String = ""

                For myCount = 0 To GridViewModules.SelectedRowsCount - 1
                    If GridViewModules.GetSelectedRows()(myCount) >= 0 Then
                        mySelRow = GridViewModules.GetSelectedRows()(myCount)

                        Dim myRS As New ADODB.Recordset
                        Try
                            myID = GridViewModules.GetRowCellValue(mySelRow, "ID").ToString
                            Dim mySQL As String = "SELECT * FROM s3SECURITYBUTTONS WHERE fMODULEID=" & myID
                            ' A keyset cursor makes RecordCount report the real row count; a
                            ' forward-only cursor reports -1, and the loop would then be skipped.
                            myRS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                            If myRS.RecordCount > 0 Then
                                myRS.MoveFirst()
                                Do While Not myRS.EOF
                                    DelData("s3SECURITYACCESS", "oOPTIONID=" & myRS.Fields("SYSID").Value.ToString)
                                    DelData("agUSERSECGROUPBTNS", "iBTNID=" & myRS.Fields("SYSID").Value.ToString)
                                    DelData("agUSERSECEX", "iBTNID=" & myRS.Fields("SYSID").Value.ToString)
                                    myRS.MoveNext()
                                Loop
                            End If
                            myRS.Close()

                            DelData("s3SECURITYMODULES", "SYSID=" & myID)
                            DelData("s3SECURITYFORMS", "mMODULEID=" & myID)
                            DelData("s3SECURITYBUTTONS", "fMODULEID=" & myID)
                        Catch ex As Exception
                            ' Closes the recordset only if it is still open, because Close on a
                            ' closed ADO recordset raises its own error.
                            If (myRS.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then myRS.Close()
                            s3GBCode.cMsgBoxOK("Ok", "There was an Error in Removing the Module.", "Error", False, False)
                        End Try
                    End If
                Next
                ' One reload after all selected modules, including any whose removal failed.
                PopModules()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a form instance from a type name. The name is first tried as given, so a
    ''' namespace-qualified name works; Type.GetType without an assembly name searches only the
    ''' calling assembly and the core library. If no type is found, Application.ProductName is
    ''' prefixed and the lookup is retried ignoring case and throwing when the type is missing; a
    ''' type that is not a Form fails at the cast. btnAddNewScreen_Click relies on these exceptions
    ''' to reject unknown names.
    ''' </summary>
    Private Function GetFormByName(ByVal FormName As String) As Form
        Dim myCrApp As System.Type
        myCrApp = Type.GetType(FormName, False)
        If myCrApp Is Nothing Then
            ' E.g. frmMain is looked up as ProductName.frmMain, which matches only when the
            ' product name equals the form's root namespace.
            Dim myAssemblyName As String = Application.ProductName & "." & FormName
            myCrApp = Type.GetType(myAssemblyName, True, True)
        End If
        Return CType(Activator.CreateInstance(myCrApp), Form)
    End Function

    ''' <summary>
    ''' Registers a screen under the focused module after three checks in order: a module is
    ''' focused, both text fields are non-blank, and the form name resolves through GetFormByName.
    ''' The duplicate check is per module on sFORMNAME, so one form may be registered under several
    ''' modules.
    ''' </summary>
    Private Sub btnAddNewScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewScreen.Click
        mySelRow = GridViewModules.FocusedRowHandle
        If mySelRow >= 0 Then
            If Trim(txtScreenName.Text) <> "" And Trim(cboxFormName.Text) <> "" Then
                Dim myModuleId As String = GridViewModules.GetRowCellValue(mySelRow, "ID").ToString
                Dim myOKForm As Boolean = True
                Dim myScreenForm As Form
                Try
                    ' Building an instance is how the name is validated; an exception from the
                    ' lookup, the cast or the form's constructor lands in the Catch.
                    myScreenForm = GetFormByName(cboxFormName.Text)
                Catch ex As Exception
                    myOKForm = False
                    s3GBCode.cMsgBoxOK("Ok", "The Form Name you have entered doesn't appear to be a valid one within the system. Please try again.", "Error", False, False)
                    cboxFormName.Focus()
                    cboxFormName.SelectAll()
                End Try

                If myOKForm = True Then
                    Dim myFields As String = "SYSID,sSCREENNAME,sFORMNAME,mMODULEID"
                    ' E.g. seed 77, screen Orders, form frmOrders and module 3 give
                    ' 77,'Orders','frmOrders',3.
                    Dim myValues As String = s3GBCode.GetNewSeed(myDad).ToString & ",'" & s3GBCode.CheckString(txtScreenName.Text) & "','" & s3GBCode.CheckString(cboxFormName.Text) & "'," & myModuleId
                    Try
                        If Not Exists("SYSID", "s3SECURITYFORMS", "sFORMNAME='" & s3GBCode.CheckString(cboxFormName.Text) & "' AND mMODULEID=" & myModuleId) Then
                            SaveData("s3SECURITYFORMS", myFields, myValues)
                            PopScreens(myModuleId)
                            txtScreenName.Text = ""
                            cboxFormName.Text = ""
                            txtScreenName.Focus()
                        Else
                            s3GBCode.cMsgBoxOK("Ok", "The Form Name you are trying to Add already Exists for this Module. Please try again.", "Exists", False, False)
                            txtScreenName.Focus()
                            txtScreenName.SelectAll()
                        End If
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("Ok", "There was an Error Adding the New Screen.", "Error", False, False)
                    End Try
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "New Screen Name and Form Name cannot be Blank.", "Blank Data", False, False)
                txtScreenName.Focus()
            End If
        Else
            s3GBCode.cMsgBoxOK("Ok", "Cannot Add the New Screen as no Module is Selected.", "Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Offers the Name of each form in Application.OpenForms as a choice, so only forms open at
    ''' that moment are listed.
    ''' </summary>
    Private Sub PopOpenForms(ByVal myCbox As DevExpress.XtraEditors.ComboBoxEdit)
        myCbox.Properties.Items.Clear()
        Dim myCount As Int16 = 0
        ' The Int16 counter limits this to 32767 forms; with no open forms the range 0 to -1 runs
        ' no passes.
        For myCount = 0 To CShort(Application.OpenForms.Count - 1)
            cboxFormName.Properties.Items.Add(Application.OpenForms(myCount).Name)
        Next
        myCbox.ShowPopup()
    End Sub

    ''' <summary>
    ''' Searches depth-first below ParentCont for a control whose Name matches myContName ignoring
    ''' case. Each child's descendants are checked before the child itself, and the first match
    ''' stops the search at every level; ParentCont itself is never compared.
    ''' </summary>
    Private Function DoesControlExist(ByVal ParentCont As System.Windows.Forms.Control, ByVal myContName As String) As Boolean
        Dim myRes As Boolean = False
        For Each childCont As System.Windows.Forms.Control In ParentCont.Controls
            If childCont.Controls.Count > 0 Then
                myRes = DoesControlExist(childCont, myContName)
                If myRes = True Then Exit For
            End If
            ' Any error from the comparison, such as a null myContName, is swallowed and counts as
            ' no match.
            Try
                If childCont.Name.ToUpper = myContName.ToUpper Then
                    myRes = True
                    Exit For
                End If
            Catch ex As Exception
            End Try
        Next
        ' False when ParentCont has no children.
        Return myRes
    End Function
End Class
