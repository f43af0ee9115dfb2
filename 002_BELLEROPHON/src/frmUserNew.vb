' Manages application user accounts. It lists rows of s3USER and the staff rows from s3STAFF that
' have no linked user, then lets an operator create a user for a selected staff member or amend a
' selected user. Each new user and each password change is also applied as a SQL Server login over
' a separate, short-lived connection. Reads use ADODB recordsets on myDad.myConnection and writes
' use OleDbCommand on myDad.myOleConnection; neither is opened here, so both must already be open
' when FormStart runs. Selections in the two list views are stored in fields
' (mySelectedStaffSYSID, myAmendCustType, arrCUSTTYPE) that the save and update handlers read
' later. The form also sends "EVERYBODYOUT" alerts, bulk enables or disables ticked users against
' cnstSysMaxUsers, and prints a barcode of the amend-panel credentials.
Option Explicit On
Option Strict Off
Imports ADODB

Public Class frmUserNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Disposed handler sets this menu's bUser flag to False. If the field is Nothing, that
    ''' assignment fails silently inside its Try.
    ''' </summary>
    Public mymum As mySysMenu
    ''' <summary>
    ''' Lines up index for index with the items of whichever customer-type combo box was last
    ''' dropped down. A combo's SelectedIndex therefore picks the matching SYSID on save or update.
    ''' It stays Nothing until a drop-down returns rows.
    ''' </summary>
    Dim arrCUSTTYPE() As CUSTTYPE
    ''' <summary>
    ''' Taken from the hidden SYSID column of the selected staff row. Clearing the selection leaves
    ''' the last value in place. Zero means no staff row is linked when a new user is saved.
    ''' </summary>
    Dim mySelectedStaffSYSID As Long
    ''' <summary>
    ''' Suffix added to a username that already exists; it is appended to the current text. For
    ''' example, "jsmith" clashes and becomes "jsmith1" with the count now 2; if that also clashes
    ''' it becomes "jsmith12". The count resets to 1 after a successful save.
    ''' </summary>
    Dim myUsernameExistsCount As Integer = 1
    ''' <summary>
    ''' Only an index change in the amend customer-type combo sets this flag. btnUpdate writes
    ''' CUSTTYPE only when it is set, then clears it, so the type text copied in from the list is
    ''' never written back by itself.
    ''' </summary>
    Dim myAmendCustType As Boolean = False
    ''' <summary>
    ''' One row of s3CUSTOMERTYPES. Only SYSID is used in SQL; CODE and DESCRIPTION are just held.
    ''' </summary>
    Private Structure CUSTTYPE
        Friend SYSID As Long
        Friend CODE As String
        Friend DESCRIPTION As String
    End Structure
    ''' <summary>
    ''' The decrypted stored password of the user whose details were last loaded into the amend
    ''' panel.
    ''' </summary>
    Dim myOldUserPassword As String = ""

    ''' <summary>
    ''' Paints a diagonal gradient from white to the stdCRed/stdCGreen/stdCBlue colour over the
    ''' client area after the base background is drawn.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Any error while building or using the brush is skipped, so painting never raises from
        ' here.
        On Error Resume Next

        Dim linGrBrush As New Drawing2D.LinearGradientBrush( _
        Me.ClientRectangle, _
        Color.White, _
        Color.FromArgb(stdCRed, stdCGreen, stdCBlue), _
        Drawing2D.LinearGradientMode.BackwardDiagonal)

        ' When bRemote is set, the fill is skipped and the plain base background stays.
        If Not bRemote Then e.Graphics.FillRectangle(linGrBrush, Me.ClientRectangle)

        ' A new brush is made on every paint, so each one is disposed here to release its GDI+
        ' handle.
        linGrBrush.Dispose()

    End Sub
    Public MainForm As System.Windows.Forms.Form

    Public myDad As frmBellerophon

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Despite its name, this handles Load, not Activated. It passes the form to Skin as an Object.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Frm As Object = Me
        Call Skin(Frm)
    End Sub

    ''' <summary>
    ''' The two cleanup steps sit in separate Try blocks, so a failure clearing the menu flag still
    ''' lets DelUserScreen run with this form's Tag.
    ''' </summary>
    Private Sub frmUserNew_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bUser = False
        Catch
        End Try
        Try
            Call DelUserScreen(Me.Tag, myDad, 0)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Must be called after myDad is set, because both list loads query myDad's connections. The
    ''' amend button and panel are placed 10 pixels left of pUsers; with pUsers.Left 400 and a width
    ''' of 90, Left becomes 300.
    ''' </summary>
    Public Sub FormStart()
        btnAmend.Left = pUsers.Left - btnAmend.Width - 10
        pAmend.Left = pUsers.Left - pAmend.Width - 10
        Call UserListHeadings()
        Call PopUsersLIST()
        Call StaffListHeadings()
        Call PopStaffList()
        ' The barcode-login button is hidden in help-desk or CRM builds.
        If cnstbHelpDeskVer Or cnstbCRMVer Then btnCreateLogin.Visible = False
    End Sub

    ''' <summary>
    ''' Other handlers read SubItems by position: 0 is SYSID, 1 is the username, 3 is the access
    ''' level and 4 is the customer type. Adding or reordering columns here means updating those
    ''' reads too.
    ''' </summary>
    Private Sub UserListHeadings()
        lviewUsers.Columns.Clear()
        lviewUsers.Columns.Add("ID", 80, HorizontalAlignment.Left)
        lviewUsers.Columns.Add("Name", 70, HorizontalAlignment.Left)
        lviewUsers.Columns.Add("Password", 70, HorizontalAlignment.Left)
        lviewUsers.Columns.Add("Level", 40, HorizontalAlignment.Left)
        lviewUsers.Columns.Add("Customer Type", 100, HorizontalAlignment.Left)
    End Sub
    ''' <summary>
    ''' The first two columns have zero width, which hides SYSID and USERID while keeping them
    ''' readable as SubItems(0) and (1). Forename (2) and surname (3) feed btnNew and FindName.
    ''' </summary>
    Private Sub StaffListHeadings()
        lviewStaff.Columns.Clear()
        lviewStaff.Columns.Add("SYSID", 0, HorizontalAlignment.Left)
        lviewStaff.Columns.Add("USERID", 0, HorizontalAlignment.Left)
        lviewStaff.Columns.Add("Forename", 70, HorizontalAlignment.Left)
        lviewStaff.Columns.Add("Surname", 70, HorizontalAlignment.Left)
        lviewStaff.Columns.Add("Division", 120, HorizontalAlignment.Left)
        lviewStaff.Columns.Add("Department", 120, HorizontalAlignment.Left)
    End Sub
    ''' <summary>
    ''' Appends rows without clearing them, so callers clear lviewUsers.Items first, as the refresh
    ''' handler does.
    ''' </summary>
    Private Sub PopUsersLIST()
        Dim myItem As ListViewItem
        Dim I As Integer
        Dim myMatchLevel As String
        Dim myUsername As String
        Dim myPassword As String
        Dim myUserCnt As Long
        Dim mySQL As String
        Dim mySysid As Long
        Dim myCustType As String
        Dim myColour As System.Drawing.Color
        Dim myRS As New Recordset

        myUsername = ""
        myPassword = ""
        myMatchLevel = ""
        myCustType = ""
        myColour = Nothing

        ' The LEFT OUTER JOIN keeps users whose CUSTTYPE matches no customer type. Their
        ' DESCRIPTION is null, which FixNull handles below.
        mySQL = "SELECT s3USER.SYSID, s3USER.USERNAME, s3USER.PASSWORD, s3USER.ACCESSLEVEL, s3USER.CUSTTYPE, "
        mySQL &= "s3CUSTOMERTYPES.DESCRIPTION, s3USER.ENABLED FROM s3USER LEFT OUTER JOIN "
        mySQL &= "s3CUSTOMERTYPES ON s3USER.CUSTTYPE = s3CUSTOMERTYPES.SYSID "
        mySQL &= "ORDER BY s3USER.USERNAME"
        ' A keyset cursor is used so RecordCount returns a real count; a forward-only cursor would
        ' report -1 and the loop below would not run.
        myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        myUserCnt = myRS.RecordCount
        lblUsers.Text = myUserCnt.ToString + " Users"
        If myUserCnt > 0 Then
            myRS.MoveFirst()
            ' The loop runs exactly RecordCount times, moving forward once per row. An empty
            ' result only sets the label to "0 Users".
            For I = 0 To myUserCnt - 1
                myUsername = myRS.Fields("USERNAME").Value
                myPassword = myRS.Fields("PASSWORD").Value
                myMatchLevel = myRS.Fields("ACCESSLEVEL").Value
                myCustType = FixNull(myRS.Fields("DESCRIPTION").Value)
                mySysid = myRS.Fields("SYSID").Value
                myItem = New ListViewItem(mySysid.ToString)
                ' ENABLED is compared as the text "True". The row colour is the only place the
                ' list keeps the enabled state: btnAmend reads green back as checked.
                If myRS.Fields("ENABLED").Value = "True" Then
                    myColour = Color.Green
                Else
                    myColour = Color.Red
                End If
                myItem.SubItems.Add(myUsername)
                ' The password column always shows a fixed mask. btnAmend fetches and decrypts the
                ' real value separately.
                myItem.SubItems.Add("*********")
                myItem.SubItems.Add(myMatchLevel)
                myItem.SubItems.Add(myCustType)
                myItem.ForeColor = myColour
                lviewUsers.Items.Add(myItem)
                myRS.MoveNext()
            Next
        End If
        myRS.Close()
    End Sub
    ''' <summary>
    ''' WHERE USERID=0 selects only staff with no linked login. Once a save sets s3STAFF.USERID,
    ''' that person drops off this list on refresh.
    ''' </summary>
    Private Sub PopStaffList()
        Dim I As Integer
        Dim myDivision As String
        Dim myDepartment As String
        Dim myUSERID As Long
        Dim mySQL As String
        Dim myRS As Recordset
        Dim mySysid As Long
        Dim myFORENAME As String
        Dim mySURNAME As String
        Dim myItem As ListViewItem
        Dim myStaffCnt As Long
        ' Any error shows one message and stops loading. Rows already added stay in the list.
        Try
            myRS = New Recordset
            myDivision = ""
            myDepartment = ""

            ' ISNULL turns a missing division into an empty string. The department comes through
            ' the LEFT JOIN as DEPT.
            mySQL = "SELECT s3STAFF.SYSID,USERID,FORENAME,SURNAME,ISNULL(DIVISION,'') AS DIVISION,s3STAFFDEPARTMENTS.DEPARTMENT AS DEPT FROM s3STAFF LEFT OUTER JOIN s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID WHERE USERID=0 ORDER BY FORENAME,SURNAME"
            myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            myStaffCnt = myRS.RecordCount
            lblStaff.Text = myStaffCnt.ToString + " Staff Members without User Names"
            If myStaffCnt > 0 Then
                myRS.MoveFirst()
                For I = 0 To myStaffCnt - 1
                    myFORENAME = myRS.Fields("FORENAME").Value
                    mySURNAME = myRS.Fields("SURNAME").Value
                    myDivision = myRS.Fields("DIVISION").Value
                    myDepartment = myRS.Fields("DEPT").Value
                    myUSERID = myRS.Fields("USERID").Value
                    mySysid = myRS.Fields("SYSID").Value
                    myItem = New ListViewItem(mySysid.ToString, 0)
                    myItem.SubItems.Add(myUSERID)
                    myItem.SubItems.Add(myFORENAME)
                    myItem.SubItems.Add(mySURNAME)
                    myItem.SubItems.Add(myDivision)
                    myItem.SubItems.Add(myDepartment)
                    lviewStaff.Items.AddRange(New System.Windows.Forms.ListViewItem() {myItem})
                    myRS.MoveNext()
                Next
            End If
            myRS.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Staff List.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Columns.Clear inside UserListHeadings also resets any widths the operator changed before the
    ''' rows are reloaded.
    ''' </summary>
    Private Sub btnRefreshUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshUsers.Click
        lviewUsers.Items.Clear()
        Call UserListHeadings()
        Call PopUsersLIST()
    End Sub

    Private Sub btnRefreshStaff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshStaff.Click
        lviewStaff.Items.Clear()
        Call StaffListHeadings()
        Call PopStaffList()
    End Sub

    Private Sub lviewStaff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewStaff.Click
    End Sub

    Private Sub lviewUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewUsers.Click
    End Sub

    ''' <summary>
    ''' Only reachable with a staff row selected, because lviewStaff_SelectedIndexChanged enables
    ''' the button only then. The suggested username is the lowercased first letter of the forename
    ''' followed by the surname: "John" "Smith" gives "jsmith".
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Call ClearDetails()

        btnNew.Enabled = False
        pNew.Visible = True
        lblUser.Text = "New User Details for " & lviewStaff.SelectedItems(0).SubItems(2).Text & " " & lviewStaff.SelectedItems(0).SubItems(3).Text
        txtUsername.Text = LCase(Mid(lviewStaff.SelectedItems(0).SubItems(2).Text, 1, 1))
        ' Setting Text directly bypasses txtUsername_KeyPress, so the suggestion is not passed
        ' through the AllowLetterOrDigit filter.
        txtUsername.Text = LCase(txtUsername.Text & lviewStaff.SelectedItems(0).SubItems(3).Text)
        txtPassword.Focus()
    End Sub

    Private Sub lviewStaff_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lviewStaff.ColumnClick
        SortListView(lviewStaff, e.Column)
    End Sub

    ''' <summary>
    ''' Focusing the staff list hides the new-user panel but leaves its fields filled until
    ''' ClearDetails runs.
    ''' </summary>
    Private Sub lviewStaff_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewStaff.GotFocus
        pNew.Visible = False
    End Sub

    Private Sub cboxAccess_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxAccess.KeyPress
        ' Every keystroke is swallowed, so an access level can only come from the drop-down list.
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Returns False whenever cnstSysMaxUsers is zero or less. Otherwise it counts enabled users
    ''' and returns True only when the count is above the limit: with a limit of 10, a count of 10
    ''' gives False and a count of 11 gives True.
    ''' </summary>
    Private Function MaxUsersReached() As Boolean
        Dim mySQL As String
        Dim myRS As Recordset
        MaxUsersReached = False
        If cnstSysMaxUsers > 0 Then
            mySQL = "SELECT COUNT(SYSID) AS USERCNT FROM s3USER WHERE (ENABLED='True')"
            myRS = New Recordset
            ' -1 is the value of adLockUnspecified. The keyset cursor lets RecordCount be checked
            ' before reading USERCNT.
            myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, -1)
            If myRS.RecordCount > 0 Then
                If FixNullInt(myRS.Fields("USERCNT").Value) > cnstSysMaxUsers Then MaxUsersReached = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Steps run in this order: licence check, required fields, confirmation, existing-link check,
    ''' duplicate-username check, database inserts, server login, then refresh. Each failed check
    ''' stops before any write.
    ''' </summary>
    Private Sub btnSaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNew.Click
        If Not MaxUsersReached() Then

            Dim mySQL As String
            Dim myUserCnt As Long
            Dim myPassword As String
            Dim myRS As Recordset
            Dim myCmd As System.Data.OleDb.OleDbCommand
            Dim myUserSysid As Long
            Dim myCustTypeSysid As Long
            Dim myUsername As String
            If txtUsername.Text = "" Or txtPassword.Text = "" Or cboxAccess.Text = "" Or cboxCustType.Text = "" Then
                cMsgBoxOK("Ok", "You must fill in all the fields before you can Save.", "Error", False, False)

            Else
                If cMsgBox("Yes", "No", "Save the New User Details?", "Confirm Save", False, False) = MsgBoxResult.Ok Then
                    myRS = New Recordset
                    myUserCnt = 0
                    ' Looks for an s3USER row whose SYSID equals the selected staff row's hidden
                    ' USERID column. Nothing is checked when no staff row is selected.
                    If lviewStaff.SelectedItems.Count > 0 Then
                        mySQL = "SELECT SYSID FROM s3USER WHERE SYSID='" & lviewStaff.SelectedItems(0).SubItems(1).Text & "'"
                        myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, -1)
                        myUserCnt = myRS.RecordCount
                        myRS.Close()
                    End If
                    If myUserCnt > 0 Then
                        cMsgBoxOK("Ok", "This User already has a Username and Password. Please check as it cannot be added again.", "User Error", False, False)
                    Else
                        ' CheckString doubles any apostrophe so the name fits inside the quoted
                        ' SQL literal.
                        mySQL = "SELECT USERNAME FROM s3USER WHERE USERNAME='" & CheckString(txtUsername.Text) & "'"
                        myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, -1)
                        myUserCnt = myRS.RecordCount
                        myRS.Close()
                        ' On a clash nothing is saved. The name gets the next numeric suffix, and
                        ' the operator has to press Save again.
                        If myUserCnt > 0 Then
                            cMsgBoxOK("Ok", "Username already exists. Another Username will be suggested.", "Duplicate Username", False, False)
                            txtUsername.Text = txtUsername.Text & myUsernameExistsCount
                            myUsernameExistsCount += 1
                        Else
                            ' These quote-doubled values are used in both the s3USER insert and
                            ' the server login statements below.
                            myUsername = CheckString(txtUsername.Text)
                            myPassword = CheckString(txtPassword.Text)
                            myCmd = New System.Data.OleDb.OleDbCommand
                            With myDad
                                ' Each inserted row takes its own SYSID from GetNewSeed, so the
                                ' user row and the s3USERCUSTOM row get different keys.
                                myUserSysid = CLng(GetNewSeed(myDad).ToString)
                                Try
                                    mySQL = "INSERT INTO s3USER"
                                    ' DEFAULTSCREEN is always 1, ADDED is the current time
                                    ' formatted with cnstDTBINFORMAT plus time, USERADD is the
                                    ' text of myDad.lbluser, and ENABLED starts as 'True'.
                                    mySQL &= " (SYSID,USERNAME,PASSWORD,ACCESSLEVEL,DEFAULTSCREEN,CUSTTYPE,ADDED,USERADD,ENABLED) "
                                    mySQL &= "VALUES (" & myUserSysid.ToString & ",'"
                                    mySQL &= myUsername & "','"
                                    mySQL &= Encrypt(myPassword) & "','"
                                    mySQL &= CheckString(cboxAccess.Text) & "',"
                                    mySQL &= "1,"
                                    ' SelectedIndex points into arrCUSTTYPE, so the combo must
                                    ' have been dropped down to fill the array; the required-field
                                    ' check only looks at the combo's text.
                                    mySQL &= arrCUSTTYPE(cboxCustType.SelectedIndex).SYSID.ToString & ",'"
                                    mySQL &= Format(Now, cnstDTBINFORMAT & " HH:mm:ss") & "','"
                                    mySQL &= myDad.lbluser.Text & "','True')"
                                    myCmd.CommandText = mySQL
                                    myCmd.Connection = .myOleConnection
                                    ' ExecuteScalar is used for a non-query here; its return value
                                    ' is ignored.
                                    myCmd.ExecuteScalar()

                                    ' Creates the companion s3USERCUSTOM row keyed by the new
                                    ' user's SYSID.
                                    myCustTypeSysid = CLng(GetNewSeed(myDad).ToString)
                                    mySQL = "INSERT INTO s3USERCUSTOM"
                                    mySQL &= " (SYSID,USERID) "
                                    mySQL &= "VALUES (" & myCustTypeSysid.ToString & ","
                                    mySQL &= myUserSysid.ToString & ")"
                                    myCmd.CommandText = mySQL
                                    myCmd.Connection = .myOleConnection
                                    myCmd.ExecuteScalar()
                                    ' Linking the staff row sets its USERID, which removes it from
                                    ' the "without User Names" list.
                                    If mySelectedStaffSYSID <> 0 Then
                                        mySQL = "UPDATE s3STAFF SET USERID = " & myUserSysid.ToString
                                        mySQL &= " WHERE SYSID=" & mySelectedStaffSYSID.ToString
                                        myCmd.CommandText = mySQL
                                        myCmd.Connection = .myOleConnection
                                        myCmd.ExecuteScalar()
                                    End If
                                Catch ex As Exception
                                    cMsgBoxOK("Ok", "Error Saving New User.", "Error", False, False)
                                    Exit Sub
                                End Try
                            End With
                            ' A new frmBellerophon is used only to hold its two connections, which
                            ' get their own connection string for the login statements.
                            Dim myTempDad As frmBellerophon = Nothing
                            Try
                                myTempDad = New frmBellerophon
                                Dim myTempConnString As String
                                Dim myTempOleConnString As String
                                Dim myTempOleConnString2 As String
                                myTempConnString = ""
                                myTempOleConnString = "Provider=SQLOLEDB;Data Source=" & cnstSERVERNAME & ";Integrated Security=SSPI;"
                                myTempOleConnString2 = "Provider=sqloledb;User ID=S3MA; pwd=YOUR_PASSWORD; Data Source=" & cnstSERVERNAME & "; Trusted_Connection=True;Initial Catalog=" & cnstDBNAME & ";"
                                ' When cnstSQLVersion is "EXP", the connection uses integrated
                                ' security with no initial catalog; otherwise the second string,
                                ' which names cnstDBNAME, is used.
                                If cnstSQLVersion = "EXP" Then
                                    myTempConnString = myTempOleConnString
                                Else
                                    myTempConnString = myTempOleConnString2
                                End If
                                myTempDad.myConnection.ConnectionString = myTempConnString
                                myTempDad.myOleConnection.ConnectionString = myTempConnString
                                myTempDad.myConnection.Open()
                                myTempDad.myOleConnection.Open()
                                ' The login name is bracket-quoted by QuoteIdentifier. The
                                ' password is the quote-doubled text placed inside a literal, and
                                ' CHECK_POLICY=OFF stops the server from applying its password
                                ' policy.
                                mySQL = "CREATE LOGIN " & QuoteIdentifier(myUsername) & " WITH PASSWORD='" & myPassword & "', DEFAULT_DATABASE=" & cnstDBNAME & ", CHECK_POLICY=OFF"
                                myCmd.CommandText = mySQL
                                myCmd.Connection = myTempDad.myOleConnection
                                myCmd.ExecuteScalar()
                                ' These steps must run in order: the login must exist before
                                ' sp_grantdbaccess maps it to a database user of the same name,
                                ' and that user must exist before it is added to db_datareader and
                                ' db_datawriter.
                                mySQL = "sp_grantdbaccess '" & myUsername & "','" & myUsername & "'"
                                myCmd.CommandText = mySQL
                                myCmd.Connection = myTempDad.myOleConnection
                                myCmd.ExecuteScalar()
                                mySQL = "sp_addrolemember 'db_datareader','" & myUsername & "'"
                                myCmd.CommandText = mySQL
                                myCmd.Connection = myTempDad.myOleConnection
                                myCmd.ExecuteScalar()
                                mySQL = "sp_addrolemember 'db_datawriter','" & myUsername & "'"
                                myCmd.CommandText = mySQL
                                myCmd.Connection = myTempDad.myOleConnection
                                myCmd.ExecuteScalar()
                                myTempDad.Close()
                            Catch ex As Exception
                                cMsgBoxOK("Ok", "Error Adding Login Details to Server. Check Login Details don't already exist in Database.", "Error", False, False)
                            Finally
                                If myTempDad IsNot Nothing Then
                                    If myTempDad.myConnection.State <> ObjectStateEnum.adStateClosed Then myTempDad.myConnection.Close()
                                    myTempDad.myOleConnection.Dispose()
                                End If
                            End Try
                            ' PerformClick reuses the refresh handlers, so both lists are cleared
                            ' and reloaded.
                            btnRefreshUsers.PerformClick()
                            btnRefreshStaff.PerformClick()
                            cMsgBoxOK("Ok", "The New User details have been Saved.", "Save Complete", False, False)
                            Call ClearDetails()
                            lviewStaff.Focus()
                            myUsernameExistsCount = 1
                        End If
                    End If
                End If
            End If
        Else
            cMsgBoxOK("Ok", "You have reached the Maximum amount of Users you can setup under your current License agreement.", "User License Limit", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Clears only the new-user inputs. arrCUSTTYPE and mySelectedStaffSYSID keep their values.
    ''' </summary>
    Private Sub ClearDetails()
        txtUsername.Text = ""
        txtPassword.Text = ""
        cboxAccess.Text = ""
        cboxCustType.Text = ""
    End Sub
    ''' <summary>
    ''' Builds a copy with every apostrophe doubled so the text can sit inside a single-quoted SQL
    ''' literal. For example, O'Neil becomes O''Neil, and empty input returns an empty string.
    ''' </summary>
    Private Function CheckString(ByVal myString As String) As String
        Dim I As Integer
        CheckString = ""
        For I = 1 To Len(myString)
            If Mid(myString, I, 1) = "'" Then
                CheckString &= "'"
            End If
            CheckString &= Mid(myString, I, 1)
        Next
    End Function
    ''' <summary>
    ''' Wraps the name in square brackets and doubles any closing bracket, so a]b becomes [a]]b].
    ''' </summary>
    Private Function QuoteIdentifier(ByVal myName As String) As String
        QuoteIdentifier = "[" & Replace(myName, "]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Reads the stored password by the selected row's SYSID and fills the amend panel from list
    ''' columns 1, 3 and 4. It needs a selected row, which lviewUsers_SelectedIndexChanged
    ''' guarantees before enabling the button.
    ''' </summary>
    Private Sub btnAmend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmend.Click
        Dim myPassword As String
        Dim myRS As New Recordset
        Dim mySQL As String

        mySQL = "SELECT PASSWORD FROM s3USER WHERE SYSID=" & lviewUsers.SelectedItems(0).SubItems(0).Text
        myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, -1)
        myPassword = myRS.Fields("PASSWORD").Value
        myRS.Close()
        btnAmend.Enabled = False
        pAmend.Visible = True
        lblAUser.Text = "Amend User Details for " & lviewUsers.SelectedItems(0).SubItems(1).Text
        txtAUsername.Text = lviewUsers.SelectedItems(0).SubItems(1).Text
        txtAPassword.Text = Decrypt(myPassword)
        myOldUserPassword = Decrypt(myPassword)
        cboxAAccess.Text = lviewUsers.SelectedItems(0).SubItems(3).Text
        cboxACustType.Text = lviewUsers.SelectedItems(0).SubItems(4).Text
        ' Green was set by PopUsersLIST for ENABLED = "True", so the colour is turned back into
        ' the check box value here.
        If lviewUsers.SelectedItems(0).ForeColor = Color.Green Then
            chkEnabled.Checked = True
        Else
            chkEnabled.Checked = False
        End If

    End Sub

    Private Sub lviewUsers_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lviewUsers.ColumnClick
        SortListView(lviewUsers, e.Column)
    End Sub

    ''' <summary>
    ''' Focusing the user list hides the amend panel, so it reopens only through btnAmend.
    ''' </summary>
    Private Sub lviewUsers_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewUsers.GotFocus
        pAmend.Visible = False
    End Sub

    ''' <summary>
    ''' Both access-level combos are refilled on every drop-down, from 0 up to myDad.SecClear, so no
    ''' level above the operator's clearance can be picked. A SecClear of 3 offers 0, 1, 2 and 3.
    ''' </summary>
    Private Sub cboxAccess_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxAccess.DropDown
        PopAccessLevel(cboxAccess)
    End Sub
    Private Sub cboxAAccess_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxAAccess.DropDown
        PopAccessLevel(cboxAAccess)
    End Sub
    Private Sub PopAccessLevel(ByVal myCboxname As System.Windows.Forms.ComboBox)
        Dim myLevel As Short
        myCboxname.Items.Clear()
        For myLevel = 0 To myDad.SecClear
            myCboxname.Items.Add(myLevel)
        Next
    End Sub

    Private Sub cboxAAccess_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxAAccess.KeyPress
        e.Handled = True
    End Sub

    Private Sub txtUsername_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUsername.KeyPress
        ' The keystroke is suppressed whenever AllowLetterOrDigit returns True.
        If AllowLetterOrDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        ' A typed apostrophe is rejected and explained. Text set in code or pasted does not pass
        ' through this check.
        If e.KeyChar = "'" Then
            e.Handled = True
            cMsgBoxOK("Ok", "The Character ' is not allowed.", "Invalid Character", False, False)
        End If

    End Sub

    Private Sub txtAPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAPassword.KeyPress
        If e.KeyChar = "'" Then
            e.Handled = True
            cMsgBoxOK("Ok", "The Character ' is not allowed.", "Invalid Character", False, False)
        End If
    End Sub

    Private Sub txtAUsername_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAUsername.KeyPress
        If AllowLetterOrDigit(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The amend button is enabled only while at least one user row is selected.
    ''' </summary>
    Private Sub lviewUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewUsers.SelectedIndexChanged
        If lviewUsers.SelectedItems.Count > 0 Then
            btnAmend.Enabled = True
        Else
            btnAmend.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Staff selection enables btnNew and records the row's hidden SYSID. When the selection is
    ''' cleared, btnNew is disabled but the stored SYSID keeps its old value.
    ''' </summary>
    Private Sub lviewStaff_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewStaff.SelectedIndexChanged
        If lviewStaff.SelectedItems.Count > 0 Then
            btnNew.Enabled = True
            mySelectedStaffSYSID = CLng(lviewStaff.SelectedItems(0).SubItems(0).Text)
        Else
            btnNew.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The outer Try turns any unhandled failure, such as CInt on a bad level or a missing
    ''' selection, into a single error message.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            Dim myCmd As System.Data.OleDb.OleDbCommand
            Dim mySQL As String
            If txtAPassword.Text = "" Or cboxAAccess.Text = "" Or cboxACustType.Text = "" Then
                cMsgBoxOK("Ok", "You must fill in all the fields before you can Update.", "Error", False, False)
            Else
                If cMsgBox("Yes", "No", "Update the User Details?", "Confirm Update", False, False) = MsgBoxResult.Ok Then
                    myCmd = New System.Data.OleDb.OleDbCommand
                    With myDad
                        ' The password goes to Encrypt without CheckString; apostrophes are kept
                        ' out only by the KeyPress handler.
                        mySQL = "UPDATE s3USER SET PASSWORD = '" & Encrypt(txtAPassword.Text) & "',"
                        mySQL = mySQL & "ACCESSLEVEL=" & CInt(cboxAAccess.Text) & ","
                        mySQL = mySQL & "ENABLED='" & chkEnabled.Checked.ToString & "'"
                        ' The row to update is chosen by the SYSID in column 0 of the user row
                        ' selected at click time.
                        mySQL = mySQL & " WHERE SYSID='" & lviewUsers.SelectedItems(0).SubItems(0).Text & "'"
                        myCmd.CommandText = mySQL
                        myCmd.Connection = .myOleConnection
                        myCmd.ExecuteScalar()
                        ' CUSTTYPE is written only if the amend combo's index changed, and the
                        ' flag is cleared afterwards so a later update skips it.
                        If myAmendCustType = True Then
                            mySQL = "UPDATE s3USER SET CUSTTYPE = " & arrCUSTTYPE(cboxACustType.SelectedIndex).SYSID.ToString
                            mySQL = mySQL & " WHERE SYSID='" & lviewUsers.SelectedItems(0).SubItems(0).Text & "'"
                            myCmd.CommandText = mySQL
                            myCmd.Connection = .myOleConnection
                            myCmd.ExecuteScalar()
                            myAmendCustType = False
                        End If
                        Try
                            ' Unlike the save path, this uses one fixed connection string with an
                            ' initial catalog, whatever cnstSQLVersion is.
                            Dim myTempDad As New frmBellerophon
                            Dim myTempConnString As String
                            myTempConnString = "Provider=sqloledb;User ID=S3MA; pwd=YOUR_PASSWORD; Data Source=" & cnstSERVERNAME & "; Initial Catalog=" & cnstDBNAME & ";Trusted_Connection=True;"
                            myTempDad.myConnection.ConnectionString = myTempConnString
                            myTempDad.myOleConnection.ConnectionString = myTempConnString
                            myTempDad.myConnection.Open()
                            myTempDad.myOleConnection.Open()
                            ' The login is named from the amend panel's username text and given
                            ' the quote-doubled new password.
                            mySQL = "ALTER LOGIN " & QuoteIdentifier(txtAUsername.Text) & " WITH PASSWORD ='" & CheckString(txtAPassword.Text) & "'"
                            myCmd.CommandText = mySQL
                            myCmd.Connection = myTempDad.myOleConnection
                            myCmd.ExecuteScalar()
                            myTempDad.Close()
                            btnRefreshUsers.PerformClick()
                            cMsgBoxOK("Ok", "The User details have been Updated. The User you have changed will have to Log out and back in for changes to take affect.", "Update Complete", False, False)
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "Error Updating Login Details to Server.", "Error", False, False)
                        End Try
                    End With
                    ' Clears the panel's text and level inputs; the customer-type combo keeps its
                    ' text.
                    txtAUsername.Text = ""
                    txtAPassword.Text = ""
                    cboxAAccess.Text = ""
                    lviewUsers.Focus()
                End If
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Updating User Details.", "Error", False, False)
        End Try
    End Sub

    Private Sub PopCustType(ByVal myComboBox As ComboBox)
        Dim I As Short
        Dim myRS As New Recordset
        Dim mySQL As String
        mySQL = "SELECT * FROM s3CUSTOMERTYPES"
        myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If myRS.RecordCount > 0 Then
            myRS.MoveFirst()
            myComboBox.Items.Clear()
            ' ReDim(RecordCount) makes RecordCount+1 slots. With 3 types the array holds indices 0
            ' to 3 while the combo has items 0 to 2, and the last slot stays empty.
            ReDim arrCUSTTYPE(myRS.RecordCount)
            For I = 0 To myRS.RecordCount - 1
                arrCUSTTYPE(I).SYSID = myRS.Fields("SYSID").Value
                arrCUSTTYPE(I).CODE = myRS.Fields("CODE").Value
                arrCUSTTYPE(I).DESCRIPTION = myRS.Fields("DESCRIPTION").Value
                myComboBox.Items.Add(myRS.Fields("DESCRIPTION").Value)
                myRS.MoveNext()
            Next
        End If
        myRS.Close()

    End Sub
    Private Sub cboxCustType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCustType.DropDown
        PopCustType(cboxCustType)
    End Sub

    Private Sub cboxCustType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxCustType.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboxACustType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxACustType.DropDown
        PopCustType(cboxACustType)
    End Sub
    Private Sub cboxACustType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxACustType.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Any selection change, including the first pick after a drop-down, marks the customer type
    ''' for writing.
    ''' </summary>
    Private Sub cboxACustType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxACustType.SelectedIndexChanged
        myAmendCustType = True
    End Sub

    ''' <summary>
    ''' Needs CanUserAccess to allow this form and button for the current user. It then runs the
    ''' s3whosin procedure and sends "EVERYBODYOUT" to every returned USERID except the operator's
    ''' own, counting how many alerts it sent.
    ''' </summary>
    Private Sub bKickAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bKickAll.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            Dim mySQL As String
            If cMsgBox("Yes", "No", "Kick All Users from the System?", "Please Confirm", False, False) = MsgBoxResult.Ok Then
                Dim myLastUserId As Long
                Dim k As Integer
                Dim myRS As New ADODB.Recordset
                mySQL = "exec s3whosin"
                ' A forward-only cursor is enough because the loop stops on EOF and never uses
                ' RecordCount.
                myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockUnspecified)
                myRS.MoveFirst()
                k = 0
                While Not myRS.EOF
                    myLastUserId = myRS.Fields("USERID").Value
                    ' Comparing against myDad.UserId keeps the operator from logging out their own
                    ' session.
                    If myLastUserId <> CDbl(myDad.UserId.ToString) Then
                        k += 1
                        SystemALERT(myDad, myLastUserId, "EVERYBODYOUT")
                    End If
                    myRS.MoveNext()
                End While
                myRS.Close()
                cMsgBoxOK("OK", "Kicked " & k.ToString & " users.", "Remote Logout", True, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the alert to every selected row using the SYSID in column 0. An error stops at that
    ''' row, and alerts already sent are not taken back.
    ''' </summary>
    Private Sub bKickSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bKickSelected.Click
        If lviewUsers.SelectedItems.Count > 0 Then
            If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
                If cMsgBox("Yes", "No", "Kick Selected User from the System?", "Please Confirm", False, False) = MsgBoxResult.Ok Then
                    Dim I As Integer
                    Try
                        For I = 0 To lviewUsers.SelectedItems.Count - 1
                            SystemALERT(myDad, CInt(lviewUsers.SelectedItems(I).SubItems(0).Text), "EVERYBODYOUT")
                        Next
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error sending logout alert to the selected user.", "Error", False, False)
                        Exit Sub
                    End Try
                    cMsgBoxOK("OK", "Kicked selected user.", "Remote Logout", True, False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts on ticked (Checked) rows, not selected ones, then reloads the list so the colours show
    ''' the new state.
    ''' </summary>
    Private Sub btnEnableAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnableAll.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            If cMsgBox("Yes", "No", "Are you sure you want to Enable All Ticked Users?", "Please Confirm", False, False) = MsgBoxResult.Ok Then
                Call EnableUsers(True)
                Call btnRefreshUsers.PerformClick()
            End If
        End If
    End Sub

    Private Sub btnDisableAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisableAll.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            If cMsgBox("Yes", "No", "Are you sure you want to Disable All Ticked Users?", "Please Confirm", False, False) = MsgBoxResult.Ok Then
                Call EnableUsers(False)
                Call btnRefreshUsers.PerformClick()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Processes ticked rows in list order and calls MaxUsersReached before each update, even when
    ''' disabling. With a limit of 10 and 10 users enabled, the first ticked row is updated (count
    ''' becomes 11) and the check on the second stops the loop. Remaining ticked rows are left as
    ''' they were, and myDIM selects the licence message.
    ''' </summary>
    Private Sub EnableUsers(ByVal myOpt As Boolean)
        Dim myCmd As System.Data.OleDb.OleDbCommand
        Dim mySQL As String
        Dim myDIM As Boolean = False
        myCmd = New System.Data.OleDb.OleDbCommand
        With myDad
            For Each myItem As ListViewItem In lviewUsers.Items
                If myItem.Checked Then
                    If Not MaxUsersReached() Then
                        mySQL = "UPDATE s3USER SET ENABLED = '" & myOpt.ToString & "' WHERE SYSID=" & myItem.SubItems(0).Text
                        myCmd.CommandText = mySQL
                        myCmd.Connection = .myOleConnection
                        myCmd.ExecuteScalar()
                    Else
                        myDIM = True
                        Exit For
                    End If
                End If
            Next
        End With
        ' The licence message takes priority over the completion message whenever the loop stopped
        ' early.
        If myDIM Then
            cMsgBoxOK("Ok", "Some users were not re-enabled as the number of users active in the system would have exceeded your current License agreement.", "User License Limit", False, False)
        ElseIf myOpt Then
            cMsgBoxOK("Ok", "All the Ticked Users have been Enabled.", "Complete", False, False)
        Else
            cMsgBoxOK("Ok", "All the Ticked Users have been Disabled.", "Complete", False, False)
        End If
    End Sub

    Private Sub txtAPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAPassword.TextChanged

    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged

    End Sub

    ''' <summary>
    ''' Searches again on every key release in the find box.
    ''' </summary>
    Private Sub txtFindName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindName.KeyUp
        Call FindName()
    End Sub

    Private Sub txtFindName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindName.TextChanged
    End Sub
    ''' <summary>
    ''' Selects and scrolls to the first staff row whose uppercased "FORENAME SURNAME" starts with
    ''' the typed text, so "JO S" matches "John Smith". Empty text does nothing, and any error is
    ''' swallowed.
    ''' </summary>
    Private Sub FindName()
        Dim i As Int16
        Try
            If txtFindName.Text <> "" Then
                For i = 0 To lviewStaff.Items.Count - 1
                    If Microsoft.VisualBasic.Left(lviewStaff.Items(i).SubItems(2).Text.ToUpper & " " & lviewStaff.Items(i).SubItems(3).Text.ToUpper, Len(txtFindName.Text)) = txtFindName.Text.ToUpper Then
                        lviewStaff.Items(i).Selected = True
                        lviewStaff.Items(i).Focused = True
                        lviewStaff.Items(i).EnsureVisible()
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtUsername_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUsername.TextChanged

    End Sub

    Private Sub txtFindUser_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindUser.KeyUp
        Call FindUser()
    End Sub
    ''' <summary>
    ''' Matches the prefix against the uppercased username, a space and the access level, so
    ''' "JSMITH" finds "jsmith" at any level. Like FindName, it stops at the first match and
    ''' swallows errors.
    ''' </summary>
    Private Sub FindUser()
        Dim i As Int16
        Try
            If txtFindUser.Text <> "" Then
                For i = 0 To lviewUsers.Items.Count - 1
                    If Microsoft.VisualBasic.Left(lviewUsers.Items(i).SubItems(1).Text.ToUpper & " " & lviewUsers.Items(i).SubItems(3).Text.ToUpper, Len(txtFindUser.Text)) = txtFindUser.Text.ToUpper Then
                        lviewUsers.Items(i).Selected = True
                        lviewUsers.Items(i).Focused = True
                        lviewUsers.Items(i).EnsureVisible()
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtFindUser_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindUser.TextChanged
    End Sub

    Private Sub TickAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TickAllToolStripMenuItem.Click
        TickAll(True)
    End Sub

    ''' <summary>
    ''' Sets the check box on every user row, which defines the set that EnableUsers will change.
    ''' </summary>
    Private Sub TickAll(ByVal TickVal As Boolean)
        For Each myitem As ListViewItem In lviewUsers.Items
            myitem.Checked = TickVal
        Next
    End Sub

    Private Sub UnTickAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnTickAllToolStripMenuItem.Click
        TickAll(False)
    End Sub

    ''' <summary>
    ''' Prints straight away with no dialog. The PrintDialog is created only to read the default
    ''' printer's paper size, and PrintDocumentOnPrintPageFromDLL draws the single page.
    ''' </summary>
    Private Sub PrintBarCode()
        Dim printDoc As New System.Drawing.Printing.PrintDocument
        Dim printDlg As New System.Windows.Forms.PrintDialog

        printDoc.DocumentName = "User Login"
        printDoc.DefaultPageSettings.PaperSize = printDlg.PrinterSettings.DefaultPageSettings.PaperSize
        AddHandler printDoc.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL

        printDoc.Print()

    End Sub
    ''' <summary>
    ''' Coordinates are in millimetres at scale 1. Three text lines sit at 2, 7 and 12 mm from the
    ''' top and the barcode at 17 mm, all 2 mm from the left edge.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)
        Dim graphic As System.Drawing.Graphics
        Dim x As Int16

        Dim fSmall As Font
        Dim metaCodeBars As System.Drawing.Imaging.Metafile

        graphic = ppea.Graphics
        x = 0

        graphic.PageUnit = System.Drawing.GraphicsUnit.Millimeter
        graphic.PageScale = 1

        fSmall = New Font(lblFont.Font, FontStyle.Bold)
        Barcode1.RefreshPrinterDPI()

        Barcode1.RefreshImage()

        ' Encodes the amend panel's username and password, each followed by a tab, so the panel
        ' must be loaded before printing.
        Barcode1.DataToEncode = txtAUsername.Text & Chr(9) & txtAPassword.Text & Chr(9)
        metaCodeBars = Barcode1.Picture
        graphic.DrawString("Sigma 3 Management Sytem", fSmall, Brushes.Black, 2, 2)
        graphic.DrawString("PDA User Login Barcode", fSmall, Brushes.Black, 2, 7)
        graphic.DrawString("User Name: " & txtAUsername.Text, fSmall, Brushes.Black, 2, 12)
        graphic.DrawImage(metaCodeBars, 2, 17)
    End Sub

    ''' <summary>
    ''' The barcode-login button prints the credentials currently shown in the amend panel.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateLogin.Click
        Call PrintBarCode()
    End Sub

    ''' <summary>
    ''' Does nothing unless an "EVERYBODYOUT" message for this user is not already waiting in
    ''' s3USERMESSAGES. Otherwise it sends the alert and then records a LOGOUT row in
    ''' s3USERMOVEMENTS, with 'RESET' in the IP address field.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        If lviewUsers.SelectedItems.Count = 0 Then Exit Sub
        If cMsgBox("Yes", "No", "Reset the Selected User? (This will also physically log the user out if they are already logged in.)", "Please Confirm", False, False) = MsgBoxResult.Ok Then
            Dim lError As Boolean = False
            If CondRecordCount(myDad, "s3USERMESSAGES", "SENTTO=" & lviewUsers.SelectedItems(0).SubItems(0).Text & " AND MESSAGE='EVERYBODYOUT'") > 0 Then
                cMsgBoxOK("Ok", "The user already has a reset message waiting for them. They must attempt to login before it can be cleared.", "Information", False, False)
            Else
                Try
                    SystemALERT(myDad, lviewUsers.SelectedItems(0).SubItems(0).Text, "EVERYBODYOUT")
                Catch
                    lError = True
                End Try
                If Not lError Then
                    Dim mySysid_str As String
                    mySysid_str = GetNewSeed(myDad).ToString
                    Dim myCmd As New System.Data.OleDb.OleDbCommand
                    ' sTIME holds the fixed date text 01/01/1901 followed by the current time,
                    ' while sDATE holds today's date in cnstDTBINFORMAT.
                    Dim myNOW As String = Format(Now, "01/01/1901 HH:mm:ss")
                    Dim myDATE As String = Format(Now, cnstDTBINFORMAT)
                    Dim mySQL As String
                    mySQL = "INSERT INTO s3USERMOVEMENTS (SYSID,USERID,STATUS,sDATE,sTIME,sIPADDRESS,sPCNAME) VALUES (" & mySysid_str & "," & lviewUsers.SelectedItems(0).SubItems(0).Text & ",'LOGOUT','" & myDATE & "','" & myNOW & "','RESET','" & cnstPCNAME & "')"
                    Try
                        myCmd.CommandText = mySQL
                        myCmd.Connection = myDad.myOleConnection
                        myCmd.ExecuteScalar()
                        cMsgBoxOK("Ok", "The user has been reset.", "Success", False, False)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error reseting the user.", "Error", False, False)
                    End Try
                Else
                    cMsgBoxOK("Ok", "Error reseting the user.", "Error", False, False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes every s3USERMESSAGES row sent to the selected user, including a pending
    ''' "EVERYBODYOUT", which lets btnReset send a new one. It then clears the status-bar links.
    ''' </summary>
    Private Sub BtnClearUserAlerts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClearUserAlerts.Click
        If lviewUsers.SelectedItems.Count = 0 Then Exit Sub
        If CanUserAccess(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False) Then
            If cMsgBox("Ok", "Cancel", "Are you sure you want to Clear all present alerts for " & lviewUsers.SelectedItems(0).SubItems(1).Text & ".", "Clear Alerts", False, False) = MsgBoxResult.Ok Then
                Try
                    Dim myCmd As New System.Data.OleDb.OleDbCommand
                    Dim myStr As String = "Delete from s3USERMESSAGES where SENTTO = '" & lviewUsers.SelectedItems(0).SubItems(0).Text & "'"
                    myCmd.Connection = myDad.myOleConnection
                    myCmd.CommandText = myStr
                    Dim n As Integer
                    n = myCmd.ExecuteScalar()
                    cMsgBoxOK("Ok", "" & lviewUsers.SelectedItems(0).SubItems(1).Text & "'s messages have been cleared.", "Error", True, False)
                    Call DelMsgFromStatusBar()
                Catch ex As Exception
                    cMsgBoxOK("Ok", "An Error has occured when trying to clear " & lviewUsers.SelectedItems(0).SubItems(1).Text & " messages", "Error", True, False)
                End Try
            Else
            End If
        Else
        End If
    End Sub
    ''' <summary>
    ''' Disposes the status-bar item links from index 1 upward and leaves index 0. Any exception
    ''' restarts the whole pass by calling itself again.
    ''' </summary>
    Private Sub DelMsgFromStatusBar()
        Dim i As Int32 = 0
        Try
            For i = 1 To myDad.ribsMain.ItemLinks.Count - 1
                myDad.ribsMain.ItemLinks(i).Dispose()
            Next
        Catch ex As Exception
            DelMsgFromStatusBar()
        End Try
    End Sub
    ''' <summary>
    ''' Uses the sender's Text as the help key, falling back to "Help" when it is empty or cannot be
    ''' read. The key goes to ShowHelp with the form and control names.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim myKey As String
        Try
            myKey = sender.text
        Catch ex As Exception
            myKey = "Help"
        End Try
        If myKey = "" Then myKey = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myKey, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, visiting children before the parent's own hookup, and
    ''' attaches DoHelp to MouseHover on every control at every level.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim myCont As Control
        For Each myCont In ParentCont.Controls
            If myCont.Controls.Count > 0 Then
                ItterateControls(myCont)
            End If
            Try
                AddHandler myCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Also handles Load, alongside the Skin handler, so help hover handlers are attached once when
    ''' the form first loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    Private Sub cboxAccess_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxAccess.SelectedIndexChanged

    End Sub
End Class
