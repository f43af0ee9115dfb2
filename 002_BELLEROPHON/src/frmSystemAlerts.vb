' Maintains the list of system alerts (a code and a name each) and the users assigned to receive
' each alert, backed by the s3SYSTEMALERTS and s3USERALERTS tables and the staff and user tables.
' FormStart fills the alert list and the full user list. Selecting an alert loads its assigned
' users and copies its code and name into the edit boxes, which SaveAlert then inserts or updates.
' Assigning and removing users writes to s3USERALERTS and reloads the assigned list through its
' refresh button. Reads use ADODB recordsets on myDad.myConnection and writes use OleDb commands
' on myDad.myOleConnection, so both must be open before any of these routines run.
Partial Public Class frmSystemAlerts
    ''' <summary>
    ''' Owning form that supplies both database connections and is passed to GetNewSeed,
    ''' DelUserScreen and ShowHelp; it must be set before FormStart or any button is used.
    ''' </summary>
    Public myDad As BELLEROPHON.frmBellerophon
    Public bUserNew As Boolean
    ''' <summary>
    ''' Its bSysAlerts flag is set back to False when this form is disposed.
    ''' </summary>
    Public myMum As mySysMenu
    Public MainForm As System.Windows.Forms.Form

    ''' <summary>
    ''' Draws a diagonal gradient from white to the colour built from stdCRed, stdCGreen and
    ''' stdCBlue over the whole client area after the base background has painted.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground( _
       ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' From here any runtime error skips to the next statement, so a failed brush or fill never
        ' stops the paint.
        On Error Resume Next
        Dim lineargradientbrush1 As New _
        System.Drawing.Drawing2D.LinearGradientBrush( _
        Me.ClientRectangle, Color.White, _
        Color.FromArgb(stdCRed, stdCGreen, stdCBlue), _
        System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is True only the base background is shown.
        If Not bRemote Then e.Graphics.FillRectangle(lineargradientbrush1, Me.ClientRectangle)
        ' A new brush is created on every paint, so it is released here each time.
        lineargradientbrush1.Dispose()

    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Each step has its own empty Try, so a failure clearing the flag still lets the screen-list
    ''' removal run.
    ''' </summary>
    Private Sub frmSystemAlerts_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        'Set Monitor Flag to False
        Try
            myMum.bSysAlerts = False
        Catch ex As Exception

        End Try
        'remove this screen from the screen list
        Try
            ' The screen is identified by the Tag value set on this form.
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Despite its name this handles Load and applies the skin to the form and its controls.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Skin(Me)
    End Sub
    ''' <summary>
    ''' Must be called after myDad is set, because both routines open recordsets on its connection;
    ''' the assigned-users list stays empty until an alert is selected.
    ''' </summary>
    Public Sub FormStart()
        PopSysAlerts()
        PopUsersLIST()
    End Sub
    ''' <summary>
    ''' Rebuilds lviewSysAlerts with one row per alert: the SYSID as item text, the code in
    ''' SubItems(1) and the name in SubItems(2). SaveAlert, the selection handler and the assign and
    ''' update SQL read these exact positions.
    ''' </summary>
    Private Sub PopSysAlerts()
        Dim sSql As String
        Dim sRS As ADODB.Recordset
        Dim nextUser As Long
        Dim itmX As ListViewItem
        Dim ItemCount As Integer
        Try
            sSql = ""
            sRS = New ADODB.Recordset


            sSql = "SELECT * " _
            & "FROM s3SYSTEMALERTS"

            ' A keyset cursor is used so RecordCount returns the real row count used by the label
            ' and the empty check.
            sRS.Open(sSql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            'Loop Thru The Recordsets
            'Clear the ListView
            lviewSysAlerts.Items.Clear()
            ' An empty table leaves the list cleared and shows a count of 0.
            If sRS.RecordCount() > 0 Then
                sRS.MoveFirst()
                lblSysAlerts.Text = "System Alerts (" & sRS.RecordCount.ToString & ")"

                While sRS.EOF <> True

                    ' The Long SYSID is converted to text implicitly when the ListViewItem is
                    ' built from it.
                    nextUser = sRS.Fields("SYSID").Value
                    itmX = New ListViewItem(nextUser)
                    itmX.SubItems.Add(FixNull(sRS.Fields("sALERTCODE").Value))

                    itmX.SubItems.Add(FixNull(sRS.Fields("sALERTNAME").Value))

                    lviewSysAlerts.Items.Add(itmX)

                    sRS.MoveNext()
                End While
            Else
                lblSysAlerts.Text = "System Alerts (0)"
            End If
            sRS.Close()
        Catch ex As Exception
            ' The list was cleared before the loop, so an error partway through leaves only the
            ' rows added so far.
            cMsgBoxOK("Ok", "There was an Error Populating the System Alerts List.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Lists the assignment rows for the selected alert and does nothing when no alert is selected.
    ''' Column 0 holds the s3USERALERTS row SYSID, not the user's id, and btnRemoveUser_Click
    ''' deletes by that value.
    ''' </summary>
    Private Sub PopUsersWithAlerts()
        Dim sSql As String
        Dim sRS As ADODB.Recordset
        Dim nextUser As Long
        Dim itmX As ListViewItem
        Dim ItemCount As Integer

        Try
            If lviewSysAlerts.SelectedItems.Count > 0 Then


                sSql = ""
                sRS = New ADODB.Recordset


                ' The right join to s3STAFF keeps assignments whose user has no staff record;
                ' FixNull on the name fields lets such rows show a blank name.
                sSql = "SELECT s3USERALERTS.SYSID, s3STAFF.FORENAME, s3STAFF.SURNAME, s3SYSTEMALERTS.sALERTCODE, s3SYSTEMALERTS.sALERTNAME, " _
                & "s3SYSTEMALERTS.SYSID AS ALERTID " _
                & "FROM s3STAFF RIGHT OUTER JOIN " _
                & "s3USERALERTS ON s3STAFF.USERid = s3USERALERTS.sUSERID LEFT OUTER JOIN " _
                & "s3SYSTEMALERTS ON s3USERALERTS.sALERTTYPE = s3SYSTEMALERTS.SYSID WHERE (s3SYSTEMALERTS.SYSID = " & lviewSysAlerts.SelectedItems(0).SubItems(0).Text & ") " _
                & "ORDER BY s3SYSTEMALERTS.sALERTCODE, s3STAFF.FORENAME, s3STAFF.SURNAME"

                sRS.Open(sSql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                'Loop Thru The Recordsets
                'Clear the ListView
                lviewUsers.Items.Clear()
                If sRS.RecordCount() > 0 Then
                    sRS.MoveFirst()

                    Do While sRS.EOF <> True

                        nextUser = sRS.Fields("SYSID").Value
                        itmX = New ListViewItem(nextUser)
                        itmX.SubItems.Add(FixNull(sRS.Fields("FORENAME").Value) & " " & FixNull(sRS.Fields("SURNAME").Value))

                        itmX.SubItems.Add(FixNull(sRS.Fields("sALERTCODE").Value))

                        itmX.SubItems.Add(FixNull(sRS.Fields("sALERTNAME").Value))


                        lviewUsers.Items.Add(itmX)

                        sRS.MoveNext()
                    Loop
                End If

                ' Set after the loop for both cases, so an alert with no assigned users shows a
                ' count of 0.
                lblUserAlerts.Text = "Users Set to Receive Selected System Alert (" & sRS.RecordCount.ToString & ")"
                sRS.Close()
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the User Set to Receive System Alerts List.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' The right joins keep every s3USER row even when it has no staff or department record;
    ''' results are ordered by forename then surname.
    ''' </summary>
    Private Sub PopUsersLIST()
        'This sub will populate the complete list of users in the system
        Dim sSql As String
        Dim sRS As ADODB.Recordset
        Dim nextUser As Long
        Dim cnt As Integer
        Dim rCnt As Long
        Dim sUserName As String
        Dim sID As Long
        Dim userIDX As String
        Dim sql As String
        Dim itmX As ListViewItem
        Dim ItemCount As Integer

        Try
            sRS = New ADODB.Recordset
            sUserName = ""
            userIDX = ""
            sql = ""
            sSql = "SELECT s3USER.SYSID, s3USER.USERNAME, s3USER.PASSWORD, " _
                & "s3USER.ACCESSLEVEL, s3USER.CUSTTYPE, s3STAFF.FORENAME, s3STAFF.SURNAME, " _
                & "s3STAFF.DIVISION, s3STAFFDEPARTMENTS.DEPARTMENT, s3STAFF.ROLE FROM " _
                & "s3STAFFDEPARTMENTS RIGHT OUTER JOIN " _
                & "s3STAFF ON s3STAFFDEPARTMENTS.SYSID = s3STAFF.DEPARTMENT RIGHT OUTER JOIN " _
                & "s3USER ON s3STAFF.USERid = s3USER.SYSID " _
                & "ORDER BY s3STAFF.FORENAME, s3STAFF.SURNAME"

            sRS.Open(sSql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            rCnt = sRS.RecordCount
            lviewSystemUsers.Items.Clear()
            If rCnt > 0 Then
                sRS.MoveFirst()

                lblSystemUsers.Text = "System Users (" & rCnt.ToString & ")"
                ' The loop runs exactly rCnt times using the keyset count rather than testing EOF.
                For ig As Integer = 0 To rCnt - 1

                    sID = sRS.Fields("SYSID").Value
                    ' The names are joined with + and without FixNull, unlike the other columns.
                    sUserName = sRS.Fields("FORENAME").Value + " " + sRS.Fields("SURNAME").Value
                    ' Column 0 holds the user SYSID, which btnAssignUser_Click stores as sUSERID;
                    ' each row uses image index 0.
                    itmX = New ListViewItem(sID.ToString, 0)
                    itmX.SubItems.Add(sUserName)
                    itmX.SubItems.Add(FixNull(sRS.Fields("DEPARTMENT").Value))
                    itmX.SubItems.Add(FixNull(sRS.Fields("ROLE").Value))
                    lviewSystemUsers.Items.AddRange(New System.Windows.Forms.ListViewItem() {itmX})
                    sRS.MoveNext()
                Next
            Else
                lblSystemUsers.Text = "System Users (0)"
            End If
            sRS.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Users List.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Both buttons share SaveAlert, passing the mode and three forms of the verb used in its
    ''' messages.
    ''' </summary>
    Private Sub btnSaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNew.Click
        SaveAlert("NEW", "Save", "Saved", "Saving")
    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' For example "Update", "Updated" and "Updating" give the prompts "Update this System
        ' Alert?" and "The System Alert has been Updated.".
        SaveAlert("UPDATE", "Update", "Updated", "Updating")
    End Sub
    ''' <summary>
    ''' Validates the code and description, asks for confirmation, then inserts a new alert or
    ''' updates the selected one by its SYSID and reloads the alert list.
    ''' </summary>
    Private Sub SaveAlert(ByVal mySaveMode As String, ByVal myMsg1 As String, ByVal myMsg2 As String, ByVal myMsg3 As String)
        Dim mnyResponse As Long
        Dim bError As Boolean = False
        Dim sError As String = ""
        ' The checks run in order and the first failure sets the message shown. An update checks
        ' for a duplicate code only when the code changes, so it may keep the alert's current code.
        If Not bError Then
            ' Update mode reads the selected row, which relies on btnUpdate being enabled only
            ' while an alert is selected. For example, editing alert code A1 and keeping A1 skips
            ' the duplicate check; changing it to B2 when B2 exists blocks the save.
            If mySaveMode = "NEW" OrElse txtAlertCode.Text <> lviewSysAlerts.SelectedItems(0).SubItems(1).Text Then
                bError = TestCodeExists(txtAlertCode.Text)
                ' The message is assigned whether or not a duplicate was found; it is shown only
                ' when bError is True.
                sError = "This Code already Exists. Please Enter another one."
            End If
        End If
        If Not bError Then
            If txtAlertCode.Text = "" Or txtAlertDesc.Text = "" Then
                bError = True
                sError = "You must Enter a Code and Description before you can " & myMsg1 & " the System Alert."
            End If
        End If
        If Not bError Then
            ' A response of 1 is treated as Yes; any other value ends the save without a message.
            mnyResponse = cMsgBox("Yes", "No", myMsg1 & " this System Alert?", "Confirm " & myMsg1, False, False)
            'Now can we save
            If mnyResponse = 1 Then
                Dim strSql As String = ""
                Dim rstGeneral As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
                Dim mCon As frmBellerophon = myDad

                Try
                    If mySaveMode = "NEW" Then
                        Dim CustID As Long
                        ' The new alert's key comes from GetNewSeed and is placed directly in the
                        ' SQL text; only the name and code are bound as parameters.
                        CustID = CLng(GetNewSeed(myDad).ToString)
                        strSql = "INSERT INTO s3SYSTEMALERTS (SYSID,sALERTNAME,sALERTCODE) VALUES (" & CustID.ToString & ",?,?)"
                        rstGeneral.CommandText = strSql
                        ' OleDb binds ? placeholders by position, so the name must be added before
                        ' the code to match the column order in the SQL.
                        rstGeneral.Parameters.AddWithValue("@sALERTNAME", txtAlertDesc.Text)
                        rstGeneral.Parameters.AddWithValue("@sALERTCODE", txtAlertCode.Text)
                        rstGeneral.Connection = mCon.myOleConnection
                        rstGeneral.ExecuteScalar()
                    Else
                        ' The row to update is the alert selected in lviewSysAlerts, taken from
                        ' column 0 of that row.
                        strSql = "UPDATE s3SYSTEMALERTS SET sALERTNAME=?,sALERTCODE=? WHERE SYSID=" & lviewSysAlerts.SelectedItems(0).SubItems(0).Text
                        rstGeneral.CommandText = strSql
                        rstGeneral.Parameters.AddWithValue("@sALERTNAME", txtAlertDesc.Text)
                        rstGeneral.Parameters.AddWithValue("@sALERTCODE", txtAlertCode.Text)
                        rstGeneral.Connection = mCon.myOleConnection
                        rstGeneral.ExecuteScalar()
                    End If
                    ' After a successful write the list is reloaded and the edit boxes emptied
                    ' before the confirmation is shown.
                    PopSysAlerts()
                    txtAlertCode.Text = ""
                    txtAlertDesc.Text = ""
                    cMsgBoxOK("Ok", "The System Alert has been " & myMsg2 & ".", myMsg1 & " Confirmed", False, False)
                    txtAlertCode.Focus()
                Catch e1 As Exception
                    cMsgBoxOK("Ok", "There was an Error " & myMsg3 & " the System Alert.", "Error", False, False)
                End Try

            End If

        Else
            cMsgBoxOK("Ok", sError, "Error", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Copying the selected alert's code and name into the edit boxes makes an unchanged save an
    ''' update that skips the duplicate check. Assign is enabled only when a system user is also
    ''' selected, the same rule used in lviewSystemUsers_SelectedIndexChanged.
    ''' </summary>
    Private Sub lviewSysAlerts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewSysAlerts.SelectedIndexChanged
        If lviewSysAlerts.SelectedItems.Count > 0 Then
            PopUsersWithAlerts()
            txtAlertCode.Text = lviewSysAlerts.SelectedItems(0).SubItems(1).Text
            txtAlertDesc.Text = lviewSysAlerts.SelectedItems(0).SubItems(2).Text
            btnUpdate.Enabled = True
            If lviewSystemUsers.SelectedItems.Count > 0 Then
                btnAssignUser.Enabled = True
            Else
                btnAssignUser.Enabled = False
            End If
        Else
            ' With no alert selected the assigned list is cleared and both Update and Assign are
            ' disabled.
            lviewUsers.Items.Clear()
            btnUpdate.Enabled = False
            btnAssignUser.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Returns True when at least one alert row has the code, using a parameterised ADODB command
    ''' with a 50-character varchar parameter. Any error is swallowed and returns False, which lets
    ''' the save go ahead.
    ''' </summary>
    Private Function TestCodeExists(ByVal myCode As String) As Boolean
        Dim bCodeExists As Boolean = False

        Dim sSql As String
        Dim sRS As New ADODB.Recordset
        sSql = ""

        Try
            sSql = "SELECT * " _
                   & "FROM s3SYSTEMALERTS WHERE sALERTCODE=?"
            Dim sCmd As New ADODB.Command
            sCmd.ActiveConnection = myDad.myConnection
            sCmd.CommandText = sSql
            sCmd.Parameters.Append(sCmd.CreateParameter("sALERTCODE", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 50, txtAlertCode.Text))
            ' The command already carries the connection, so the recordset is opened without one.
            sRS.Open(sCmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If sRS.RecordCount > 0 Then bCodeExists = True
            sRS.Close()
        Catch ex As Exception
        End Try

        Return bCodeExists
    End Function

    ''' <summary>
    ''' Reloading clears the selection's edit values and disables Update until another alert is
    ''' selected.
    ''' </summary>
    Private Sub btnRefreshSysAlerts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshSysAlerts.Click
        PopSysAlerts()
        btnUpdate.Enabled = False
        txtAlertCode.Text = ""
        txtAlertDesc.Text = ""
    End Sub

    Private Sub lviewUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewUsers.SelectedIndexChanged
        ' Remove is enabled only while an assigned-user row is selected.
        If lviewUsers.SelectedItems.Count > 0 Then
            btnRemoveUser.Enabled = True
        Else
            btnRemoveUser.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes the assignment row whose SYSID is in column 0 of the selected lviewUsers row, after
    ''' a Yes confirmation.
    ''' </summary>
    Private Sub btnRemoveUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveUser.Click
        Dim mnyResponse As Long

        mnyResponse = cMsgBox("Yes", "No", "Remove this User from the Alert?", "Confirm Remove", False, False)
        If mnyResponse = 1 Then
            Try
                Dim strSql As String = ""
                Dim rstGeneral As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
                Dim mCon As frmBellerophon = myDad

                strSql = "DELETE FROM s3USERALERTS WHERE SYSID=" & lviewUsers.SelectedItems(0).SubItems(0).Text
                rstGeneral.CommandText = strSql
                rstGeneral.Connection = mCon.myOleConnection
                rstGeneral.ExecuteScalar()
                ' Clicking refresh reloads the assigned list and disables Remove, since the
                ' deleted row is gone.
                btnRefreshUserAlerts.PerformClick()
                cMsgBoxOK("Ok", "The User was Removed.", "Remove Confirmed", False, False)
            Catch e1 As Exception
                cMsgBoxOK("Ok", "There was an Error Removing the User.", "Error", False, False)
            End Try
        End If
    End Sub

    Private Sub btnRefreshUserAlerts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshUserAlerts.Click
        ' Does nothing to the list when no alert is selected, apart from disabling Remove.
        PopUsersWithAlerts()
        btnRemoveUser.Enabled = False
    End Sub

    Private Sub btnRefreshUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshUsers.Click
        ' Reloading the user list clears its selection, so Assign is disabled until a user is
        ' chosen again.
        PopUsersLIST()
        btnAssignUser.Enabled = False
    End Sub

    Private Sub lviewSystemUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewSystemUsers.SelectedIndexChanged
        ' Assign needs both a system user and an alert selected.
        If lviewSystemUsers.SelectedItems.Count > 0 Then
            If lviewSysAlerts.SelectedItems.Count > 0 Then
                btnAssignUser.Enabled = True
            Else
                btnAssignUser.Enabled = False
            End If
        Else
            btnAssignUser.Enabled = False
        End If

    End Sub

    Private Sub btnAssignUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignUser.Click
        Dim mnyResponse As Long
        Dim bUserAlreadyAssigned As Boolean = False
        ' The column 0 texts are converted to Long by CheckUserAlert's parameters; the check runs
        ' before the confirmation, so a duplicate pair is refused without asking.
        bUserAlreadyAssigned = CheckUserAlert(lviewSysAlerts.SelectedItems(0).SubItems(0).Text, lviewSystemUsers.SelectedItems(0).SubItems(0).Text)
        If Not bUserAlreadyAssigned Then

            mnyResponse = cMsgBox("Yes", "No", "Assign this User to the Alert?", "Confirm Assignment", False, False)
            If mnyResponse = 1 Then
                Try
                    Dim strSql As String = ""
                    Dim rstGeneral As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
                    Dim mCon As frmBellerophon = myDad
                    Dim lngNext As Long

                    ' The seed is turned to text and then converted implicitly to Long.
                    lngNext = GetNewSeed(myDad).ToString
                    ' Stores a new row linking the user's s3USER SYSID to the alert's SYSID.
                    strSql = "INSERT INTO s3USERALERTS (SYSID,sUSERID,sALERTTYPE) VALUES (" & lngNext.ToString & "," & lviewSystemUsers.SelectedItems(0).SubItems(0).Text & "," & lviewSysAlerts.SelectedItems(0).SubItems(0).Text & ")"
                    rstGeneral.CommandText = strSql
                    rstGeneral.Connection = mCon.myOleConnection
                    rstGeneral.ExecuteScalar()
                    ' Reloads the assigned list so the new user appears and Remove is disabled.
                    btnRefreshUserAlerts.PerformClick()
                    cMsgBoxOK("Ok", "The User was Assigned to the Alert.", "Assignment Confirmed", False, False)
                Catch e1 As Exception
                    cMsgBoxOK("Ok", "There was an Error Assigning the User to the Alert.", "Error", False, False)
                End Try
            End If
        Else
            cMsgBoxOK("Ok", "The User is already Assigned to this Alert and cannot be Assigned again.", "Assignment Error", False, False)
        End If

    End Sub

    ''' <summary>
    ''' Returns True when an s3USERALERTS row already links this alert and user. It has no error
    ''' handler, so a query failure propagates to the caller.
    ''' </summary>
    Private Function CheckUserAlert(ByVal myAlertID As Long, ByVal myUserID As Long) As Boolean
        Dim bUserAlreadySet As Boolean = False

        Dim sSql As String = ""
        Dim sRS As New ADODB.Recordset

        sSql = "SELECT * " _
               & "FROM s3USERALERTS " _
               & "WHERE sALERTTYPE=" & myAlertID.ToString _
               & " AND sUSERID=" & myUserID.ToString

        sRS.Open(sSql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If sRS.RecordCount > 0 Then bUserAlreadySet = True
        sRS.Close()
        Return bUserAlreadySet
    End Function
    ''' <summary>
    ''' Used as the MouseHover handler for every control. The control's Text becomes the help topic,
    ''' falling back to "Help" when the late-bound Text access fails or is empty, and the form and
    ''' control names locate the help entry.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        'Handle help typing and help functionality from the menu

        Dim sHelp As String

        Try
            sHelp = sender.text
        Catch ex As Exception
            sHelp = "Help"
        End Try

        If sHelp = "" Then
            sHelp = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, sHelp, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, handling each control's children before it, so every
    ''' nested control and container gets the hover handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim aControl As Control

        For Each aControl In ParentCont.Controls

            If aControl.Controls.Count > 0 Then
                ItterateControls(aControl)
            End If
            Try
                AddHandler aControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Load runs once per form instance, so each control receives the handler once.
        ItterateControls(Me)
    End Sub
End Class
