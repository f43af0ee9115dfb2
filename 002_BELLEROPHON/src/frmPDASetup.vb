''' <summary>
''' Lets an operator mark staff users as PDA users and choose which PDA screens each one gets, in
''' what order, which stock product types apply to each screen, and the bSIGNCHECK setting, then
''' copy that whole setup onto other PDA users. The caller sets myDad and myMum and calls FormStart,
''' which fills the user grid, the department filter and the tickable list of PDA users. Focusing a
''' user cascades through gvUser_FocusedRowChanged into the screen catalogue, that user's assigned
''' screens, the product types of the focused assigned screen, and the settings row. Each button
''' writes straight to the database through SaveData, UpdateData, DelData or commands built in place
''' on myDad's OleDb connection, then reloads the affected grid. The focused rows of gvUser,
''' gvUserPDAScreens and the catalogue grids are the state the handlers share, so each action acts
''' on whatever rows are focused when it runs.
''' </summary>
Public Class frmPDASetup
    ''' <summary>
    ''' myDad supplies both connections used here (myConnection for the ADODB recordsets,
    ''' myOleConnection for every OleDb command and adapter) and is also passed to the shared
    ''' helpers, so it must be set before FormStart or any button runs; myMum only has its bPDA flag
    ''' cleared when the form is disposed.
    ''' </summary>
    Public myDad As frmBellerophon, myMum As mySysMenu

#Region " Show help from here "

    ''' <summary>
    ''' Hover handler for every control on the form. It reads the hovering control's Text through
    ''' late binding, falling back to "Help" when the control has no Text member or it is empty, and
    ''' passes that caption with the form and control names to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myHelp As String
        Try
            myHelp = sender.text
        Catch ex As Exception
            myHelp = "Help"
        End Try
        If myHelp = "" Then
            myHelp = "Help"
        End If 'show helps
        ShowHelp(Me.Name, sender.Name, myDad, myHelp, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, so the children of a container are wired before the
    ''' container itself, and attaches DoHelp to MouseHover on every control at every depth; a
    ''' control that rejects the handler is skipped silently.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each myc As Control In ParentCont.Controls
            If myc.Controls.Count > 0 Then
                ItterateControls(myc)
            End If
            Try
                AddHandler myc.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Wiring happens once at load, so controls added to the form later get no hover help.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

#End Region

    ''' <summary>
    ''' The two clean-up steps sit in separate Try blocks so a failure to reach myMum still lets
    ''' DelUserScreen run with this form's Tag; both errors are swallowed because the form is
    ''' already gone.
    ''' </summary>
    Private Sub frmPDASetup_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            myMum.bPDA = False 'tell main menu it has been closed.
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Entry point the caller runs after setting myDad; nothing here runs from Load. GetUsers comes
    ''' first, so its focus change can already load the PDA panels, and PopPDAUsers comes last
    ''' because it reads the same department text as GetUsers.
    ''' </summary>
    Public Sub FormStart()
        GetUsers()
        PopDepts()
        PopPDAUsers()
    End Sub

    ''' <summary>
    ''' Rebuilds the department drop-down in alphabetical order. The keyset cursor is what makes
    ''' RecordCount return a real count, so an empty table leaves the list cleared rather than
    ''' failing on MoveFirst.
    ''' </summary>
    Private Sub PopDepts()
        Dim myDepts As String = ""
        Dim rsDepts As New ADODB.Recordset

        myDepts = "SELECT DEPARTMENT FROM s3STAFFDEPARTMENTS ORDER BY DEPARTMENT"
        rsDepts.Open(myDepts, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        cboxDept.Properties.Items.Clear()

        If rsDepts.RecordCount > 0 Then
            rsDepts.MoveFirst()
            While Not rsDepts.EOF
                cboxDept.Properties.Items.Add(rsDepts.Fields("DEPARTMENT").Value)
                rsDepts.MoveNext()
            End While
        End If
        rsDepts.Close()
    End Sub

    ''' <summary>
    ''' Toggles the focused user between PDA and non-PDA. bSetting is the inverse of the current PDA
    ''' flag, and only unsetting asks for confirmation. Example: PDA is False, so bSetting is True,
    ''' no prompt appears, PDAUSER becomes 'True', any old access and settings rows are deleted, and
    ''' one fresh settings row with bSIGNCHECK 'False' is inserted.
    ''' </summary>
    Private Sub btnSetAsPDAUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetAsPDAUser.Click
        If gvUser.FocusedRowHandle >= 0 Then
            Dim bSet As Boolean = True
            Dim bSetting As Boolean = False
            Dim bPDA As Boolean = False
            bPDA = CBool(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "PDA"))
            If bPDA = True Then
                bSetting = False
            Else
                bSetting = True
            End If
            If bPDA = True Then
                If cMsgBox("Yes", "No", "Unsetting this user as a PDA user will remove all the access setup for them." + Chr(13) + Chr(10) + "Are you sure you want to do this?", "Please Confirm", False, False) = 1 Then
                    bSet = True
                Else
                    bSet = False
                End If
            End If
            ' Every step has its own Try so a failure in one still lets the rest run. The deletes
            ' run in both directions, which means a newly set user always starts with no screens
            ' and exactly one settings row.
            If bSet = True Then
                Cursor.Current = Cursors.WaitCursor
                Try
                    ' Boolean.ToString gives "True" or "False", quoted here into a string literal;
                    ' the row is found by the staff SYSID, while the access and settings rows
                    ' below are keyed by USERID.
                    UpdateData("s3STAFF", "PDAUSER", "'" + bSetting.ToString + "'", "SYSID=" & gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "STAFFID").ToString)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error setting/unsetting the selected user.", "Error", False, False)
                End Try
                Try
                    DelUserAccess(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error removing the selected users access.", "Error", False, False)
                End Try
                Try
                    DelData("agPDAUSERSETTINGS", "iUSERID=" & gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error removing the selected users settings.", "Error", False, False)
                End Try
                If bSetting = True Then 'populate the user settings
                    Try
                        Dim myFields As String = "SYSPDAUSERSETTINGS,iUSERID,bSIGNCHECK"
                        Dim myValues As String = GetNewSeed(myDad).ToString & "," & gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString & ","
                        myValues += "'False'"
                        SaveData("agPDAUSERSETTINGS", myFields, myValues)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error updating the user settings.", "Error", False, False)
                    End Try
                End If
                ' Both grids are reloaded so the yellow row style, the PDA-only filter and the
                ' copy-to list all reflect the new flag.
                GetUsers()
                PopPDAUsers()
                Cursor.Current = Cursors.Default
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes every screen assignment and every product type restriction held by the user;
    ''' settings rows are removed separately by the caller.
    ''' </summary>
    Private Sub DelUserAccess(ByVal sUserID As String)
        DelData("agPDASCREENSUSER", "iUSERID=" & sUserID)
        DelData("agPDASCREENSUSERTYPES", "iUSERID=" & sUserID)
    End Sub


    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        GetUsers()
    End Sub

    ''' <summary>
    ''' Reloads the user grid and tries to keep the same row focused. An empty table is bound first,
    ''' so if the query fails the grid shows nothing rather than stale rows. The join starts from
    ''' s3USER, but the ENABLED test turns a NULL into 'false', so users with no staff row are
    ''' always dropped.
    ''' </summary>
    Private Sub GetUsers()
        Cursor.Current = Cursors.WaitCursor
        Dim i As Integer = gvUser.FocusedRowHandle
        Dim myTT As New DataTable("Clear")
        gcUser.DataSource = myTT
        Dim s As String = ""
        Dim sClause As String = ""
        Dim sPDAUser As String = ""
        'Get the data 
        If Trim(cboxDept.Text) <> "" Then
            sClause = " AND s3STAFFDEPARTMENTS.DEPARTMENT='" + CheckString(cboxDept.Text) + "'"
        End If
        If chkboxShowPDAUsers.Checked = True Then
            ' A missing PDAUSER counts as 'False', both in this filter and in the PDA column
            ' selected below, so staff never flagged are treated as non-PDA.
            sPDAUser = " AND ISNULL(s3STAFF.PDAUSER,'False')='True' "
        End If

        s = "SELECT s3USER.USERNAME AS [User], s3STAFF.FORENAME+' '+s3STAFF.SURNAME AS Name, s3STAFF.DIVISION, s3STAFF.DEPARTMENT AS DEPTID, s3STAFF.USERID, "
        s += "s3STAFFDEPARTMENTS.DEPARTMENT AS Dept, ISNULL(s3STAFF.PDAUSER,'False') AS PDA, s3STAFF.SYSID AS STAFFID "
        s += "FROM s3STAFF RIGHT OUTER JOIN "
        s += "s3USER ON s3STAFF.USERID = s3USER.SYSID LEFT OUTER JOIN "
        s += "s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID "
        s += "WHERE (ISNULL(s3STAFF.ENABLED, 'false') = 'true') " & sClause & sPDAUser
        s += "ORDER BY [User]"

        'Did this to preserve the row focus - if possible - won't shoot a posistionchanged occur?
        Try
            Dim odbDA As New OleDb.OleDbDataAdapter(s, myDad.myOleConnection)
            Dim odbDT As New DataTable("Users")
            odbDA.Fill(odbDT)
            gcUser.DataSource = odbDT
            ' The id and flag columns are hidden but stay in the data, because other handlers read
            ' USERID, STAFFID and PDA by name from the focused row.
            gvUser.Columns("DIVISION").Visible = False
            gvUser.Columns("USERID").Visible = False
            gvUser.Columns("DEPTID").Visible = False

            gvUser.Columns("PDA").Visible = False
            gvUser.Columns("STAFFID").Visible = False

            gvUser.Columns("Name").Width = 100
            gvUser.Columns("Dept").Width = 100
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the users list.", "Error", False, False)
        End Try
        Try
            ' The old handle may no longer exist after a filter change; the Try leaves focus
            ' wherever the grid puts it.
            gvUser.FocusedRowHandle = i
        Catch ex As Exception

        End Try
        ' Only the empty case is handled here; otherwise gvUser_FocusedRowChanged decides whether
        ' the PDA panel shows.
        If gvUser.RowCount = 0 Then
            pPDA.Visible = False
            lblHide.Visible = True
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads and shows the PDA setup only for rows whose PDA cell converts to True under VB's
    ''' late-bound comparison. Negative handles, such as no row, leave the panels as they were.
    ''' </summary>
    Private Sub gvUser_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvUser.FocusedRowChanged
        'get the pda details for the user
        If e.FocusedRowHandle >= 0 Then
            If gvUser.GetRowCellValue(e.FocusedRowHandle, "PDA") = True Then
                lblUser.Text = "Current Setup for user '" + gvUser.GetRowCellValue(e.FocusedRowHandle, "User") + "'"
                GetPDADetails()
                pPDA.Visible = True
                lblHide.Visible = False
            Else
                pPDA.Visible = False
                lblHide.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads in the order the panels depend on: the catalogue, then the user's assigned screens,
    ''' then the product types of whichever assigned screen the grid focuses after reloading, then
    ''' the settings row.
    ''' </summary>
    Private Sub GetPDADetails()
        'Get all the screens
        PopPDASCreens()
        PopPDAScreensForUser(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
        If gvUserPDAScreens.FocusedRowHandle >= 0 Then
            'Populate the product types
            PopUserProdTypes(gvUserPDAScreens.GetRowCellValue(gvUserPDAScreens.FocusedRowHandle, "ID").ToString)
        End If
        PopPDASettingsForUser(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
    End Sub

    ''' <summary>
    ''' Full screen catalogue, sorted by name; the hidden ID is the SYSPDASCREENS value the add
    ''' buttons insert.
    ''' </summary>
    Private Sub PopPDASCreens()
        Dim s As String = ""
        s = "SELECT SYSPDASCREENS AS ID, sSCREEN as [Screen Name], bSHOWPRODTYPES AS [Uses Prod Types] FROM agPDASCREENS ORDER BY sSCREEN"


        Try
            Dim odbDA As New OleDb.OleDbDataAdapter(s, myDad.myOleConnection)
            Dim odbDT As New DataTable("PDAScreens")
            odbDA.Fill(odbDT)
            gcPDAScreens.DataSource = odbDT
            gvPDAScreens.Columns("Screen Name").Width = 100
            gvPDAScreens.Columns("ID").Visible = False
            gvPDAScreens.Columns("Uses Prod Types").Width = 100

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the PDA screen list.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Binding an empty table first means a failed query leaves the list empty rather than showing
    ''' the previous user's screens. Rows come back sorted by iORDER, and ReOrderScreens depends on
    ''' grid position matching that order.
    ''' </summary>
    Private Sub PopPDAScreensForUser(ByVal sUserID As String)
        Dim myTT As New DataTable("Clear")
        gcUserPDAScreens.DataSource = myTT
        Dim sQuery As String = ""

        ' ID is the assignment's own key, used for its product types and reordering, while PDAID
        ' is the catalogue screen; the left join keeps assignments whose screen row is missing,
        ' with a null name.
        sQuery = "SELECT agPDASCREENSUSER.SYSPDASCREENSUSER AS ID, agPDASCREENSUSER.SYSPDASCREENS AS PDAID, agPDASCREENS.sSCREEN AS [Screen Name], "
        sQuery += "agPDASCREENS.bSHOWPRODTYPES AS [Uses Prod Types], agPDASCREENSUSER.iORDER "
        sQuery += "FROM agPDASCREENSUSER LEFT OUTER JOIN "
        sQuery += "agPDASCREENS ON agPDASCREENSUSER.SYSPDASCREENS = agPDASCREENS.SYSPDASCREENS "
        sQuery += "WHERE agPDASCREENSUSER.iUSERID=" & sUserID & " ORDER BY iORDER"

        Try
            Dim odbDA As New OleDb.OleDbDataAdapter(sQuery, myDad.myOleConnection)
            Dim odbDT As New DataTable("UserPDAScreens")
            odbDA.Fill(odbDT)
            gcUserPDAScreens.DataSource = odbDT
            gvUserPDAScreens.Columns("Screen Name").Width = 100
            gvUserPDAScreens.Columns("ID").Visible = False
            gvUserPDAScreens.Columns("PDAID").Visible = False

            gvUserPDAScreens.Columns("Uses Prod Types").Width = 100
            gvUserPDAScreens.Columns("iORDER").Visible = False

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the user PDA screen list.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the user's single settings row. When no row exists the checkbox keeps its previous
    ''' value. Setting Checked raises chkboxSignInCheck_CheckedChanged whenever the value actually
    ''' changes, which writes the same value straight back for the focused user.
    ''' </summary>
    Private Sub PopPDASettingsForUser(ByVal sUserID As String)
        Dim rs As New ADODB.Recordset
        Dim s As String = ""
        s = "SELECT TOP 1 * FROM agPDAUSERSETTINGS WHERE iUSERID=" + sUserID
        rs.Open(s, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            If rs.RecordCount > 0 Then
                chkboxSignInCheck.Checked = CBool(rs.Fields("bSIGNCHECK").Value)
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the user PDA user settings.", "Error", False, False)
        End Try
        rs.Close()

    End Sub

    ''' <summary>
    ''' Highlights PDA users in yellow; rows whose PDA cell cannot be compared with True are left
    ''' with the default style.
    ''' </summary>
    Private Sub gvUser_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles gvUser.RowStyle
        Try
            If gvUser.GetRowCellValue(e.RowHandle, "PDA") = True Then
                e.Appearance.BackColor = System.Drawing.Color.Yellow
                e.Appearance.ForeColor = System.Drawing.Color.Black
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cboxDept_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxDept.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Both grids refilter on every text change, so each keystroke in the box runs two queries.
    ''' </summary>
    Private Sub cboxDept_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxDept.TextChanged
        GetUsers()
        PopPDAUsers()
    End Sub

    ''' <summary>
    ''' Builds a plain INSERT from the pieces given. myValues must already be SQL literals with any
    ''' quotes, such as "'False'", in the same order as myFields. Errors propagate to the caller,
    ''' which wraps each call in its own Try.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim sSQL As String = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        Dim myCmd As New OleDb.OleDbCommand
        myCmd.CommandText = sSQL
        myCmd.Connection = myDad.myOleConnection
        myCmd.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Sets one column; mySetVal is inserted verbatim. Example:
    ''' ("s3STAFF","PDAUSER","'True'","SYSID=5") runs UPDATE s3STAFF SET PDAUSER='True' WHERE
    ''' SYSID=5.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim sSQL As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        Dim myCmd As New OleDb.OleDbCommand
        myCmd.CommandText = sSQL
        myCmd.Connection = myDad.myOleConnection
        myCmd.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' myWhere is required by the text itself; an empty value yields "WHERE " with nothing after
    ''' it, which the database rejects rather than deleting the whole table.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim sSQL As String = "DELETE FROM " & myTable & " WHERE " & myWhere
        Dim myCmd As New OleDb.OleDbCommand
        myCmd.CommandText = sSQL
        myCmd.Connection = myDad.myOleConnection
        myCmd.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Adds the focused catalogue screen to the focused user unless the user already has it,
    ''' placing it after the user's current last screen and reloading the user's list.
    ''' </summary>
    Private Sub btnAddScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddScreen.Click
        If gvPDAScreens.FocusedRowHandle >= 0 Then
            If CheckScreenAdded(gvPDAScreens.GetRowCellValue(gvPDAScreens.FocusedRowHandle, "ID").ToString, gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString) = False Then 'Add the screen
                Dim iOrder As Int16
                iOrder = GetOrder(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
                Dim myFields As String = "SYSPDASCREENSUSER,SYSPDASCREENS,iUSERID,iORDER"
                Dim myValues As String = GetNewSeed(myDad).ToString & "," & gvPDAScreens.GetRowCellValue(gvPDAScreens.FocusedRowHandle, "ID").ToString & ","
                myValues += gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString & "," & iOrder.ToString
                Try
                    SaveData("agPDASCREENSUSER", myFields, myValues)
                    PopPDAScreensForUser(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error adding the PDA screen to the user.", "Error", False, False)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the user's highest iORDER plus one. With no rows ExecuteScalar returns Nothing,
    ''' which VB converts to 0, so the first screen gets 1. If the top value is NULL the conversion
    ''' throws, the Catch swallows it, and 0 is returned.
    ''' </summary>
    Private Function GetOrder(ByVal sUserID As String) As Int16
        GetOrder = 0
        Dim sQuery As String = ""
        sQuery = "SELECT TOP 1 iORDER FROM agPDASCREENSUSER WHERE iUSERID=" & sUserID & " ORDER BY iORDER DESC"
        Dim myComm As New OleDb.OleDbCommand
        myComm.CommandText = sQuery
        myComm.Connection = myDad.myOleConnection
        Try
            GetOrder = CType(myComm.ExecuteScalar, Int16)
            GetOrder = GetOrder + 1
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' ExecuteScalar returns Nothing when no row matches, and the late-bound comparison treats
    ''' Nothing as 0, giving False. A match returns the assignment key, so a key of 0 would also
    ''' read as not added.
    ''' </summary>
    Private Function CheckScreenAdded(ByVal sID As String, ByVal sUserID As String) As Boolean
        'Check that the screen is not already added
        CheckScreenAdded = False
        Dim myComm As New OleDb.OleDbCommand
        Dim sQuery As String = "SELECT TOP 1 SYSPDASCREENSUSER FROM agPDASCREENSUSER WHERE SYSPDASCREENS=" & sID & " AND iUSERID=" & sUserID
        myComm.CommandText = sQuery
        myComm.Connection = myDad.myOleConnection
        If myComm.ExecuteScalar <> 0 Then
            CheckScreenAdded = True
        End If
    End Function

    ''' <summary>
    ''' The product type rows are deleted before the assignment they point at, each in its own Try,
    ''' and the list is reloaded even if a delete failed.
    ''' </summary>
    Private Sub btnRemoveScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveScreen.Click
        If gvUserPDAScreens.FocusedRowHandle >= 0 Then
            If cMsgBox("Yes", "No", "Are you sure you want to remove the PDA screen from the user?", "Please Confirm", False, False) = 1 Then
                Try
                    DelData("agPDASCREENSUSERTYPES", "SYSPDASCREENSUSER=" & gvUserPDAScreens.GetRowCellValue(gvUserPDAScreens.FocusedRowHandle, "ID").ToString)

                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error removing the product types from the user screen.", "Error", False, False)
                End Try
                Try
                    DelData("agPDASCREENSUSER", "SYSPDASCREENSUSER=" & gvUserPDAScreens.GetRowCellValue(gvUserPDAScreens.FocusedRowHandle, "ID").ToString)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error removing the PDA screen from the user.", "Error", False, False)
                End Try
                PopPDAScreensForUser(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Appends every catalogue screen the user lacks, in catalogue (name) order, each one getting
    ''' the next order from GetOrder. Reloading the user's list inside the loop does not disturb the
    ''' row handles being walked, because those belong to the catalogue grid.
    ''' </summary>
    Private Sub btnAddAllScreens_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAllScreens.Click
        If gvPDAScreens.RowCount > 0 Then
            Dim iOrder As Int16
            For i As Int16 = 0 To CType(gvPDAScreens.RowCount - 1, Int16)
                If CheckScreenAdded(gvPDAScreens.GetRowCellValue(i, "ID").ToString, gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString) = False Then 'Add the screen
                    iOrder = GetOrder(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
                    Dim myFields As String = "SYSPDASCREENSUSER,SYSPDASCREENS,iUSERID,iORDER"
                    Dim myValues As String = GetNewSeed(myDad).ToString & "," & gvPDAScreens.GetRowCellValue(i, "ID").ToString & ","
                    myValues += gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString & "," & iOrder.ToString
                    Try
                        SaveData("agPDASCREENSUSER", myFields, myValues)
                        PopPDAScreensForUser(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error adding the PDA screen to the user.", "Error", False, False)
                    End Try
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Handles are read from the user's list while deleting and the grid is reloaded only after the
    ''' loop, so each handle still points at the row it named. Up and Down are disabled because the
    ''' list is now empty.
    ''' </summary>
    Private Sub btnRemoveAllScreens_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAllScreens.Click
        If gvUserPDAScreens.RowCount > 0 Then
            If cMsgBox("Yes", "No", "Are you sure you want to remove all the PDA screens from the user?", "Please Confirm", False, False) = 1 Then
                For i As Int16 = 0 To CType(gvUserPDAScreens.RowCount - 1, Int16)
                    Try
                        DelData("agPDASCREENSUSERTYPES", "SYSPDASCREENSUSER=" & gvUserPDAScreens.GetRowCellValue(i, "ID").ToString)

                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error removing the product types from the user screen.", "Error", False, False)
                    End Try
                    Try
                        DelData("agPDASCREENSUSER", "SYSPDASCREENSUSER=" & gvUserPDAScreens.GetRowCellValue(i, "ID").ToString)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error removing the PDA screen from the user.", "Error", False, False)
                    End Try
                Next
                PopPDAScreensForUser(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
                btnUp.Enabled = False
                btnDown.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only the user grid depends on this checkbox; the copy-to list is always restricted to PDA
    ''' users.
    ''' </summary>
    Private Sub chkboxShowPDAUsers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShowPDAUsers.CheckedChanged
        GetUsers()
    End Sub

    ''' <summary>
    ''' Shows the product type panel only for screens flagged to use product types, and enables Up
    ''' and Down only when there is a row above or below. Example: with three rows and the last
    ''' focused, Up is enabled and Down disabled; with no focused row both are off and the panel is
    ''' hidden.
    ''' </summary>
    Private Sub gvUserPDAScreens_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvUserPDAScreens.FocusedRowChanged
        If e.FocusedRowHandle >= 0 Then
            If gvUserPDAScreens.GetRowCellValue(e.FocusedRowHandle, "Uses Prod Types") = True Then
                GetProdTypeDetails()
                pProdTypes.Visible = True
            Else
                pProdTypes.Visible = False
            End If
            If e.FocusedRowHandle = 0 Then
                btnUp.Enabled = False
            Else
                btnUp.Enabled = True
            End If
            If e.FocusedRowHandle = gvUserPDAScreens.RowCount - 1 Then
                btnDown.Enabled = False
            Else
                btnDown.Enabled = True
            End If
        Else
            btnUp.Enabled = False
            btnDown.Enabled = False
            pProdTypes.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads the whole type catalogue each time, then the types already given to the focused
    ''' assignment.
    ''' </summary>
    Private Sub GetProdTypeDetails()
        'get all the prod types
        PopProdTypes()
        'get all for chosen screen for chosen user
        PopUserProdTypes(gvUserPDAScreens.GetRowCellValue(gvUserPDAScreens.FocusedRowHandle, "ID").ToString)
    End Sub

    Private Sub PopProdTypes()
        Dim sQuery As String = ""
        sQuery = "SELECT SYSID AS ID, sTYPECODE AS Type,sTYPEDESC AS Description "
        sQuery += "FROM s3STOCKTYPES ORDER BY sTYPECODE"
        Try
            Dim odbDA As New OleDb.OleDbDataAdapter(sQuery, myDad.myOleConnection)
            Dim odbDT As New DataTable("ProdTypes")
            odbDA.Fill(odbDT)
            gcProdTypes.DataSource = odbDT
            gvProdTypes.Columns("ID").Visible = False
            gvProdTypes.Columns("Type").Width = 50
            gvProdTypes.Columns("Description").Width = 140

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the product types list.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Keyed by the assignment id, not the screen id, so each user's copy of a screen has its own
    ''' types. Binding an empty table first keeps a failed query from leaving the previous screen's
    ''' types visible.
    ''' </summary>
    Private Sub PopUserProdTypes(ByVal sUserScreenID As String)
        Dim myTT As New DataTable("Clear")
        gcUserProdTypes.DataSource = myTT
        Dim sQuery As String = ""
        sQuery = "SELECT agPDASCREENSUSERTYPES.SYSPDASCREENSUSERTYPES AS ID, s3STOCKTYPES.sTYPECODE AS Type, s3STOCKTYPES.sTYPEDESC AS Description, "
        sQuery += "agPDASCREENSUSERTYPES.SYSPDASCREENSUSER AS USERSCREENID "
        sQuery += "FROM agPDASCREENSUSERTYPES LEFT OUTER JOIN "
        sQuery += "s3STOCKTYPES ON agPDASCREENSUSERTYPES.STOCKTYPEID = s3STOCKTYPES.SYSID "
        sQuery += "WHERE agPDASCREENSUSERTYPES.SYSPDASCREENSUSER=" & sUserScreenID & " ORDER BY sTYPECODE"

        Try
            Dim odbDA As New OleDb.OleDbDataAdapter(sQuery, myDad.myOleConnection)
            Dim odbDT As New DataTable("UserTypes")
            odbDA.Fill(odbDT)
            gcUserProdTypes.DataSource = odbDT
            gvUserProdTypes.Columns("ID").Visible = False
            gvUserProdTypes.Columns("USERSCREENID").Visible = False
            gvUserProdTypes.Columns("Type").Width = 50
            gvUserProdTypes.Columns("Description").Width = 140

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the user product types list.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Up and Down are only enabled when a neighbour exists, so ReOrderScreens can always read the
    ''' adjacent row.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        ReOrderScreens(True)
    End Sub
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        ReOrderScreens(False)
    End Sub

    ''' <summary>
    ''' Swaps the focused screen with its neighbour, then rewrites iORDER for every row as its grid
    ''' position plus one. This relies on the grid being sorted by iORDER; the neighbour's value is
    ''' read from the adjacent row, so gaps in the values are closed. Example: orders 1,2,3
    ''' with the second row focused and bUp True give iNewOrder 2 and iOrder 1. Row 0 becomes 2, row
    ''' 1 becomes 1, and row 2 stays 3.
    ''' </summary>
    Private Sub ReOrderScreens(ByVal bUp As Boolean)
        Dim sQuery As String = ""
        ' iNewOrder keeps the focused row's own order; iOrder is then replaced by the neighbour's
        ' order, which is the position the focused row will take.
        Dim iOrder As Int16 = CType(gvUserPDAScreens.GetRowCellValue(gvUserPDAScreens.FocusedRowHandle, "iORDER"), Int16)
        Dim iNewOrder As Int16 = iOrder
        Dim iNewin As Int16 = 0
        Dim myComm As New OleDb.OleDbCommand
        myComm.Connection = myDad.myOleConnection
        ' For moving down the same rules apply in reverse. Example: orders 1,2,3, second row
        ' focused, bUp False gives iOrder 3 and iNewOrder 2; row 0 stays 1, row 1 becomes 3, and
        ' row 2 becomes 2.
        If bUp = True Then
            iOrder = CType(gvUserPDAScreens.GetRowCellValue(gvUserPDAScreens.FocusedRowHandle - 1, "iORDER"), Int16)
        Else
            iOrder = CType(gvUserPDAScreens.GetRowCellValue(gvUserPDAScreens.FocusedRowHandle + 1, "iORDER"), Int16)
        End If
        For i As Int16 = 0 To gvUserPDAScreens.RowCount - 1
            iNewin = i + 1
            ' Matching is by value, not by handle, so every row that shares the neighbour's order
            ' is shifted, and every row that shares the focused row's order takes the neighbour's
            ' place.
            If gvUserPDAScreens.GetRowCellValue(i, "iORDER") = iOrder Then
                If bUp = True Then
                    iNewin = iNewin + 1
                Else
                    iNewin = iNewin - 1
                End If
            End If
            ' This test comes after the neighbour test, so the focused row always ends up in the
            ' neighbour's position.
            If gvUserPDAScreens.GetRowCellValue(i, "iORDER") = iNewOrder Then
                If bUp = True Then
                    iNewin = i
                Else
                    iNewin = i + 2
                End If
            End If

            ' Each row is updated by its own key, and a failed update is reported while the loop
            ' goes on to the remaining rows.
            sQuery = "UPDATE agPDASCREENSUSER SET iORDER = " & iNewin.ToString & " WHERE SYSPDASCREENSUSER=" & gvUserPDAScreens.GetRowCellValue(i, "ID").ToString
            myComm.CommandText = sQuery
            Try
                myComm.ExecuteScalar()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error re-ordering the screen list.", "Error", False, False)
            End Try
        Next
        PopPDAScreensForUser(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
    End Sub

    ''' <summary>
    ''' Gives the focused stock type to the focused assignment unless that user already has it on
    ''' that assignment; the new row carries the user id as well, which ReplaceAccess and
    ''' DelUserAccess rely on.
    ''' </summary>
    Private Sub btnAddProdType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProdType.Click
        If gvProdTypes.FocusedRowHandle >= 0 Then
            If CheckTypeAdded(gvProdTypes.GetRowCellValue(gvProdTypes.FocusedRowHandle, "ID").ToString, gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString, gvUserPDAScreens.GetRowCellValue(gvUserPDAScreens.FocusedRowHandle, "ID").ToString) = False Then 'Add the type
                Dim myFields As String = "SYSPDASCREENSUSERTYPES,STOCKTYPEID,SYSPDASCREENSUSER,iUSERID"
                Dim myValues As String = GetNewSeed(myDad).ToString & "," & gvProdTypes.GetRowCellValue(gvProdTypes.FocusedRowHandle, "ID").ToString & ","
                myValues += gvUserPDAScreens.GetRowCellValue(gvUserPDAScreens.FocusedRowHandle, "ID").ToString & "," & gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString
                Try
                    SaveData("agPDASCREENSUSERTYPES", myFields, myValues)
                    PopUserProdTypes(gvUserPDAScreens.GetRowCellValue(gvUserPDAScreens.FocusedRowHandle, "ID").ToString)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error adding the product type to the user screen.", "Error", False, False)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same Nothing-as-zero test as CheckScreenAdded, scoped to one type, one user and one
    ''' assignment.
    ''' </summary>
    Private Function CheckTypeAdded(ByVal sID As String, ByVal sUserID As String, ByVal sScreenID As String) As Boolean
        'Check that the type is not already added
        CheckTypeAdded = False
        Dim myComm As New OleDb.OleDbCommand
        Dim sQuery As String = "SELECT TOP 1 SYSPDASCREENSUSERTYPES FROM agPDASCREENSUSERTYPES "
        sQuery += "WHERE STOCKTYPEID = " & sID & " And iUSERID = " & sUserID & " AND SYSPDASCREENSUSER=" & sScreenID
        myComm.CommandText = sQuery
        myComm.Connection = myDad.myOleConnection
        If myComm.ExecuteScalar <> 0 Then
            CheckTypeAdded = True
        End If

    End Function

    ''' <summary>
    ''' Unlike screen removal there is no confirmation; the delete and the reload share one Try, so
    ''' a failed delete also skips the reload.
    ''' </summary>
    Private Sub btnRemoveProdType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveProdType.Click
        Try
            If gvUserProdTypes.FocusedRowHandle >= 0 Then
                DelData("agPDASCREENSUSERTYPES", "SYSPDASCREENSUSERTYPES=" & gvUserProdTypes.GetRowCellValue(gvUserProdTypes.FocusedRowHandle, "ID").ToString)
                PopUserProdTypes(gvUserPDAScreens.GetRowCellValue(gvUserPDAScreens.FocusedRowHandle, "ID").ToString)
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error removing the product type from the user screen.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' With an empty catalogue the loop runs zero times and only the reload happens. Here the list
    ''' is reloaded once after the loop, not after each insert.
    ''' </summary>
    Private Sub btnAddAllProdTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAllProdTypes.Click
        If gvProdTypes.RowCount >= 0 Then
            For i As Int16 = 0 To CType(gvProdTypes.RowCount - 1, Int16)
                If CheckTypeAdded(gvProdTypes.GetRowCellValue(i, "ID").ToString, gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString, gvUserPDAScreens.GetRowCellValue(gvUserPDAScreens.FocusedRowHandle, "ID").ToString) = False Then 'Add the type
                    Dim myFields As String = "SYSPDASCREENSUSERTYPES,STOCKTYPEID,SYSPDASCREENSUSER,iUSERID"
                    Dim myValues As String = GetNewSeed(myDad).ToString & "," & gvProdTypes.GetRowCellValue(i, "ID").ToString & ","
                    myValues += gvUserPDAScreens.GetRowCellValue(gvUserPDAScreens.FocusedRowHandle, "ID").ToString & "," & gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString
                    Try
                        SaveData("agPDASCREENSUSERTYPES", myFields, myValues)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error adding the product type to the user screen.", "Error", False, False)
                    End Try
                End If
            Next
            PopUserProdTypes(gvUserPDAScreens.GetRowCellValue(gvUserPDAScreens.FocusedRowHandle, "ID").ToString)
        End If
    End Sub

    ''' <summary>
    ''' A single Try covers the whole loop, so the first failed delete stops the remaining ones and
    ''' skips the reload. Handles stay valid during the loop because the grid is reloaded only at
    ''' the end.
    ''' </summary>
    Private Sub btnRemoveAllProdTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAllProdTypes.Click
        Try
            For i As Int16 = 0 To CType(gvUserProdTypes.RowCount - 1, Int16)
                DelData("agPDASCREENSUSERTYPES", "SYSPDASCREENSUSERTYPES=" & gvUserProdTypes.GetRowCellValue(i, "ID").ToString)
            Next
            PopUserProdTypes(gvUserPDAScreens.GetRowCellValue(gvUserPDAScreens.FocusedRowHandle, "ID").ToString)
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error removing the product types from the user screen.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the focused user's full PDA setup onto every ticked user. It stops when the source
    ''' has no screen assignments, or when the operator declines, and unticks every ticked row
    ''' afterwards, including the source itself.
    ''' </summary>
    Private Sub btnCopyAccess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyAccess.Click
        Dim bErr As Boolean = False
        Dim bBoxShow As Boolean = False
        If bErr = False Then
            If CondRecordCountByField(myDad, "SYSPDASCREENSUSER", "agPDASCREENSUSER", "iUSERID=" & gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString) = 0 Then
                bErr = True
                cMsgBoxOK("Ok", "The current user has no access setup at present and therefore cannot be copied from.", "Information", False, False)
            End If
        End If
        If bErr = False Then
            If cMsgBox("Yes", "No", "Replace the ticked users PDA access with the current user?", "Please Confirm", False, False) = 1 Then
                Dim i As Integer = 0
                Cursor.Current = Cursors.WaitCursor
                For i = 0 To gvPDAUsers.RowCount - 1
                    If gvPDAUsers.GetRowCellValue(i, "Tick") = True Then
                        ' The source is skipped so it never deletes its own rows before copying
                        ' them. bBoxShow only records that some other user was attempted, so the
                        ' success message can still follow an error box.
                        If gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID") <> gvPDAUsers.GetRowCellValue(i, "ID") Then
                            bBoxShow = True
                            Try
                                ReplaceAccess(gvPDAUsers.GetRowCellValue(i, "ID").ToString)
                            Catch ex As Exception
                                cMsgBoxOK("Ok", "Error copying the information to the user '" + gvPDAUsers.GetRowCellValue(i, "User") + "'", "Error", False, False)
                            End Try

                        End If
                        gvPDAUsers.SetRowCellValue(i, "Tick", False)
                    End If
                Next
                Cursor.Current = Cursors.Default
                If bBoxShow = True Then
                    cMsgBoxOK("Ok", "The access was copied to the ticked users.", "Done", False, False)
                Else
                    cMsgBoxOK("Ok", "There are no users ticked.", "Information", False, False)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the target's access with the focused user's. Screens must be copied before types,
    ''' because each type row is pointed at the target's new assignment for the same screen. Nothing
    ''' here is wrapped in Try, so the first error ends the copy and reaches the caller.
    ''' </summary>
    Private Sub ReplaceAccess(ByVal sCopyUserID As String)
        '1. Delete the access
        DelData("agPDASCREENSUSER", "iUSERID=" & sCopyUserID)
        DelData("agPDASCREENSUSERTYPES", "iUSERID=" & sCopyUserID)
        '2. Add new from the current user
        Dim sQuery As String = ""
        Dim myComm As New OleDb.OleDbCommand
        myComm.Connection = myDad.myOleConnection
        Dim myTest As New ADODB.Recordset
        Dim sUserID As String = gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString
        'Copy the PDA Screens
        sQuery = "SELECT * FROM agPDASCREENSUSER WHERE iUSERID=" & sUserID
        myTest.Open(sQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myTest.RecordCount > 0 Then
            myTest.MoveFirst()
            While myTest.EOF = False
                ' INSERT ... SELECT with no column list, so agPDASCREENSUSER's columns must be in
                ' the order new key, SYSPDASCREENS, user, iORDER; the order values are copied
                ' unchanged.
                sQuery = "INSERT INTO agPDASCREENSUSER SELECT "
                sQuery += GetNewSeed(myDad).ToString & ","
                sQuery += "SYSPDASCREENS,"
                sQuery += sCopyUserID & ","
                sQuery += "iORDER"
                sQuery += " FROM agPDASCREENSUSER WHERE SYSPDASCREENSUSER=" & myTest.Fields("SYSPDASCREENSUSER").Value.ToString
                myComm.CommandText = sQuery
                myComm.ExecuteScalar()
                myTest.MoveNext()
            End While
        End If
        myTest.Close()
        'Copy the PDA product type restrictions
        sQuery = "SELECT * FROM agPDASCREENSUSERTYPES WHERE iUSERID=" & sUserID
        myTest.Open(sQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myTest.RecordCount > 0 Then
            myTest.MoveFirst()
            While myTest.EOF = False
                Dim myNewScreen, myOldScreen As Long
                ' Maps the source assignment to its screen, then finds the target assignment for
                ' that screen created in the loop above.
                myOldScreen = GetID("SYSPDASCREENS", "agPDASCREENSUSER", "SYSPDASCREENSUSER=" & myTest.Fields("SYSPDASCREENSUSER").Value.ToString, myDad)
                'Get the new screen id
                myNewScreen = GetID("SYSPDASCREENSUSER", "agPDASCREENSUSER", "SYSPDASCREENS=" & myOldScreen.ToString & " AND iUSERID=" & sCopyUserID, myDad)
                sQuery = "INSERT INTO agPDASCREENSUSERTYPES SELECT "
                sQuery += GetNewSeed(myDad).ToString & ","
                sQuery += "STOCKTYPEID,"
                sQuery += myNewScreen.ToString & ","
                sQuery += sCopyUserID
                sQuery += " FROM agPDASCREENSUSERTYPES WHERE SYSPDASCREENSUSERTYPES=" & myTest.Fields("SYSPDASCREENSUSERTYPES").Value.ToString
                myComm.CommandText = sQuery
                myComm.ExecuteScalar()
                myTest.MoveNext()
            End While
        End If
        myTest.Close()
        ' Copies the checkbox as currently shown for the source; if the target has no settings
        ' row, the UPDATE matches nothing and no row is created.
        UpdateData("agPDAUSERSETTINGS", "bSIGNCHECK", "'" + chkboxSignInCheck.Checked.ToString + "'", "iUSERID=" & sCopyUserID)
    End Sub

    ''' <summary>
    ''' Lists enabled PDA users for the copy target grid. The Tick column is added after Fill, so it
    ''' exists only in memory and starts False; every reload builds a new table, so all ticks are
    ''' lost.
    ''' </summary>
    Private Sub PopPDAUsers()
        Dim myCol As DataColumn
        Dim sQuery As String = ""
        Dim sClause As String = ""

        myCol = New DataColumn("Tick")
        myCol.DataType = GetType(Boolean)
        myCol.DefaultValue = False

        If Trim(cboxDept.Text) <> "" Then
            sClause = " AND s3STAFFDEPARTMENTS.DEPARTMENT='" + CheckString(cboxDept.Text) + "'"
        End If

        sQuery = "SELECT s3USER.SYSID AS ID, s3USER.USERNAME AS [User] "
        sQuery += "FROM s3STAFF RIGHT OUTER JOIN "
        sQuery += "s3USER ON s3STAFF.USERID = s3USER.SYSID LEFT OUTER JOIN "
        sQuery += "s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID "
        sQuery += "WHERE (ISNULL(s3STAFF.ENABLED, 'false') = 'true') AND ISNULL(PDAUSER,'False')='True' " & sClause
        sQuery += "ORDER BY USERNAME"

        Try
            Dim odbDA As New OleDb.OleDbDataAdapter(sQuery, myDad.myOleConnection)
            Dim odbDT As New DataTable("PDAUsers")
            odbDA.Fill(odbDT)
            odbDT.Columns.Add(myCol)
            gcPDAUsers.DataSource = odbDT
            gvPDAUsers.Columns("ID").Visible = False
            gvPDAUsers.Columns("User").Width = 100
            gvPDAUsers.Columns("Tick").Width = 30
            gvPDAUsers.Columns("User").OptionsColumn.AllowEdit = False

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the PDA users list.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Whichever column is edited, this handler ends with the grid editable; the User column is
    ''' kept read-only through its own AllowEdit setting.
    ''' </summary>
    Private Sub gvPDAUsers_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gvPDAUsers.CellValueChanging
        If e.Column.Name = "colUser" Then
            gvPDAUsers.OptionsBehavior.Editable = False
        End If
        gvPDAUsers.OptionsBehavior.Editable = True
    End Sub

    ''' <summary>
    ''' Inverts each row's tick individually rather than ticking all. Example: ticks True, False
    ''' become False, True.
    ''' </summary>
    Private Sub btnTick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTick.Click
        Dim i As Integer = 0
        Dim bTick As Boolean = False
        For i = 0 To gvPDAUsers.RowCount - 1
            If gvPDAUsers.GetRowCellValue(i, "Tick") = True Then
                bTick = False
            Else
                bTick = True
            End If
            gvPDAUsers.SetRowCellValue(i, "Tick", bTick)
        Next
    End Sub

    ''' <summary>
    ''' Fires on programmatic changes as well as clicks, including the load in
    ''' PopPDASettingsForUser, and writes the value to the focused user's settings row; if that user
    ''' has no row, nothing is updated.
    ''' </summary>
    Private Sub chkboxSignInCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxSignInCheck.CheckedChanged
        Try
            UpdateData("agPDAUSERSETTINGS", "bSIGNCHECK", "'" + chkboxSignInCheck.Checked.ToString + "'", "iUSERID=" & gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error updating the setting.", "Error", False, False)
        End Try
    End Sub

    Private Sub chkboxSignInCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxSignInCheck.Click


    End Sub
End Class
