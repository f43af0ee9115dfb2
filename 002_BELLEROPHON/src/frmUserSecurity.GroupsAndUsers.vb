' Maintains user security groups across four tabs: a view of enabled users and their groups, group
' creation and deletion with member assignment, group security access, and a browser of modules,
' screens and buttons. Each toolbar handler records the active tab in myCurTab, sets splitter
' positions and fills that tab's grids, and the Resize handler reapplies the same proportions for
' that tab only. Many grids are loaded in a cascade, where a parent grid is filled, its focused
' row read, and the child grid filtered by that row's hidden ID. The shared field mySelRow is
' overwritten by almost every method, so each caller reads the focused handle again just before
' using it. Queries run over myDad.myOleConnection, while PopUserList and Exists use ADODB
' recordsets on myDad.myConnection.
Imports System
Imports System.Drawing
Imports System.Collections
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.OleDb
Imports ADODB
Imports System.Math
Imports System.Data.SqlClient

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmUserSecurity
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Entry point used to show the form; it opens the View tab so the users grid and the first
    ''' user's groups are loaded.
    ''' </summary>
    Public Sub FormStart()
        PopView()
    End Sub

    ''' <summary>
    ''' Each cleanup step sits in its own Try so a failure in the first still lets the second run;
    ''' errors are swallowed because the form is already going away.
    ''' </summary>
    Private Sub frmUserSecurity_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bUserSec = False
        Catch ex As Exception

        End Try

        Try
            ' CLng(Me.Tag) throws when Tag is empty or not numeric, and the empty Catch below
            ' absorbs that.
            DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

#Region "Context Buttons"
    Private Sub bbiView_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiView.ItemClick
        PopView()
    End Sub
    ''' <summary>
    ''' Users must be filled before GetGroupsForUser, because that method reads the focused row of
    ''' GridViewUsers and does nothing when no user row is focused.
    ''' </summary>
    Private Sub PopView()
        myCurTab = xtpView
        xtcUserSec.SelectedTabPage = xtpView
        ' The Double result is assigned to an integer position, so VB rounds it, e.g. a width of
        ' 801 gives 400.5, which rounds to 400.
        SplitContainerControl10.SplitterPosition = SplitContainerControl10.Width / 2
        SplitContainerControl9.SplitterPosition = xtpView.Height / 2
        PopUsers()
        GetGroupsForUser()
    End Sub
    Private Sub bbiAdmin_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiGroupAdmin.ItemClick
        myCurTab = xtpGroupAdmin
        xtcUserSec.SelectedTabPage = xtpGroupAdmin
        SplitContainerControl1.SplitterPosition = xtpGroupAdmin.Width / 2
        PopGroupAdmin()
    End Sub
    ''' <summary>
    ''' The group list is filled before the two button lists are requested, so they are loaded after
    ''' the group grid has been rebound.
    ''' </summary>
    Private Sub bbiGroupSecAcc_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiGroupSecAcc.ItemClick
        myCurTab = xtpGroupSecAcc
        xtcUserSec.SelectedTabPage = xtpGroupSecAcc
        SplitContainerControl3.SplitterPosition = xtpGroupSecAcc.Width / 2
        SplitContainerControl2.SplitterPosition = xtpGroupSecAcc.Height / 2
        PopGroupSecAcc()

        GetButtonsForGroup()
        GetAllButtons()
    End Sub
    Private Sub bbiSysBtnMaint_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSysBtnMaint.ItemClick
        myCurTab = xtpSysBtnMaint
        xtcUserSec.SelectedTabPage = xtpSysBtnMaint
        SplitContainerControl4.SplitterPosition = xtpSysBtnMaint.Height / 2
        SplitContainerControl5.SplitterPosition = xtpSysBtnMaint.Width / 3
        ' This depends on the line above having moved SplitContainerControl5 first, since Panel2's
        ' width is read after that move.
        SplitContainerControl6.SplitterPosition = SplitContainerControl5.Panel2.Width / 2
        ' Dividing by 1.5 places the splitter at two thirds of the tab, e.g. a width of 900 gives
        ' 600.
        SplitContainerControl7.SplitterPosition = xtpSysBtnMaint.Width / 1.5
        PopModules()
        PopUserList(cboxUser)
    End Sub
#End Region

#Region "System Button Maint"
    ''' <summary>
    ''' Loads all modules and then cascades: the focused module drives PopScreens, which in turn
    ''' drives PopBtnsForScreen.
    ''' </summary>
    Private Sub PopModules()
        Dim myConnect As System.Data.OleDb.OleDbDataAdapter
        Dim myTable As DataTable
        Dim SQLStmt As String = ""

        SQLStmt = "SELECT SYSID AS ID, mMODULENAME as [Module Name]"
        SQLStmt = SQLStmt & "FROM s3SECURITYMODULES ORDER by mMODULENAME ASC"

        myConnect = New System.Data.OleDb.OleDbDataAdapter(SQLStmt, myDad.myOleConnection)
        myTable = New DataTable("Modules")
        myConnect.Fill(myTable)
        GridModules.DataSource = myTable
        ' Column 0 is the ID; it is hidden but still read by GetRowCellValue(…, "ID") for the
        ' cascade.
        GridViewModules.Columns(0).Visible = False
        GridViewModules.Columns(1).Width = 200

        ' The grid is focused before FocusedRowHandle is read; a handle below zero means no data
        ' row is focused, and the screens grid is then left as it was.
        GridModules.Focus()
        mySelRow = GridViewModules.FocusedRowHandle
        If mySelRow >= 0 Then
            PopScreens(GridViewModules.GetRowCellValue(mySelRow, "ID").ToString)
        End If
    End Sub
    ''' <summary>
    ''' myModID is concatenated into the WHERE clause without quotes, so it must be the numeric ID
    ''' text taken from the modules grid.
    ''' </summary>
    Private Sub PopScreens(ByVal myModID As String)
        Dim myConnect As System.Data.OleDb.OleDbDataAdapter
        Dim myTable As DataTable
        Dim SQLStmt As String = ""

        SQLStmt = "SELECT SYSID AS ID, sSCREENNAME as [Screen Name], sFORMNAME as [Form Name]"
        SQLStmt = SQLStmt & "FROM s3SECURITYFORMS "
        SQLStmt = SQLStmt & "WHERE mMODULEID=" & myModID
        SQLStmt = SQLStmt & " ORDER by sSCREENNAME ASC"

        myConnect = New System.Data.OleDb.OleDbDataAdapter(SQLStmt, myDad.myOleConnection)
        myTable = New DataTable("Screens")
        myConnect.Fill(myTable)
        GridForms.DataSource = myTable
        GridViewForms.Columns(0).Visible = False
        GridViewForms.Columns(1).Width = 150
        GridViewForms.Columns(2).Width = 150

        mySelRow = GridViewForms.FocusedRowHandle
        If mySelRow >= 0 Then
            PopBtnsForScreen(myModID, GridViewForms.GetRowCellValue(mySelRow, "ID").ToString)
        Else
            ' Binding an empty table clears the buttons grid, so buttons from a previously chosen
            ' screen are not left on display when this module has no screens.
            Dim dt As New DataTable("Clear")
            GridButtons.DataSource = dt
        End If

    End Sub
    ''' <summary>
    ''' Buttons are filtered by both module ID and form ID, and both strings go into the SQL
    ''' unquoted, so both must be numeric.
    ''' </summary>
    Private Sub PopBtnsForScreen(ByVal myModID As String, ByVal myScreenID As String)
        Dim myConnect As System.Data.OleDb.OleDbDataAdapter
        Dim myTable As DataTable
        Dim SQLStmt As String = ""

        SQLStmt = "SELECT SYSID AS ID, bBUTTONNAME as [Button Text], bBUTTONSYSNAME as [Button Name]"
        SQLStmt = SQLStmt & "FROM s3SECURITYBUTTONS "
        SQLStmt = SQLStmt & "WHERE fMODULEID=" & myModID & " AND fFORMID=" & myScreenID
        SQLStmt = SQLStmt & " ORDER by bBUTTONNAME ASC"

        myConnect = New System.Data.OleDb.OleDbDataAdapter(SQLStmt, myDad.myOleConnection)
        myTable = New DataTable("Screens")
        myConnect.Fill(myTable)
        GridButtons.DataSource = myTable
        GridViewButtons.Columns(0).Visible = False
        GridViewButtons.Columns(1).Width = 150
        GridViewButtons.Columns(2).Width = 150
    End Sub
#End Region

#Region "Group Admin"
    ''' <summary>
    ''' Fills the admin group grid with its member cascade, plus the combo of enabled user names
    ''' used by btnAddUserToGroup.
    ''' </summary>
    Private Sub PopGroupAdmin()
        PopGroups(GridGroups, GridViewGroups, True)
        PopUserList(cbAddUserToGroup)
    End Sub
#End Region

#Region "Group Sec Access"
    Private Sub PopGroupSecAcc()
        ' False skips the member lookup, because that lookup reads GridViewGroups rather than the
        ' view passed in.
        PopGroups(GridSecAccGroups, GridViewSecAccGroups, False)
    End Sub
#End Region

#Region "Group Management Generic"
    ''' <summary>
    ''' Binds the sorted group list to whichever grid and view are passed, hides the ID column, and
    ''' sets mySelRow to the new focused handle; callers such as btnDelGroup rely on that
    ''' reassignment.
    ''' </summary>
    Private Sub PopGroups(ByVal myGrid As GridControl, ByVal myGridView As GridView, ByVal bPopUsers As Boolean)
        Dim myConnect As System.Data.OleDb.OleDbDataAdapter
        Dim myTable As DataTable
        Dim SQLStmt As String = ""

        SQLStmt = "SELECT SYSUSERSECGROUPS AS ID, sGROUP as [Group Name]"
        SQLStmt = SQLStmt & "FROM agUSERSECGROUPS ORDER by sGROUP ASC"

        myConnect = New System.Data.OleDb.OleDbDataAdapter(SQLStmt, myDad.myOleConnection)
        myTable = New DataTable("Groups")
        myConnect.Fill(myTable)
        myGrid.DataSource = myTable
        myGridView.Columns(0).Visible = False
        myGridView.Columns(1).Width = 200

        myGrid.Focus()
        mySelRow = myGridView.FocusedRowHandle
        ' When True, the member grid is filled from GridViewGroups; in this file True is passed
        ' only together with GridGroups/GridViewGroups.
        If bPopUsers Then
            If mySelRow >= 0 Then
                PopUsersInGroup(GridViewGroups.GetRowCellValue(mySelRow, "ID").ToString)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Lists enabled users with their staff name and department for the View tab.
    ''' </summary>
    Private Sub PopUsers()
        Dim myConnect As System.Data.OleDb.OleDbDataAdapter
        Dim myTable As DataTable
        Dim SQLStmt As String = ""

        SQLStmt = "SELECT s3USER.SYSID AS ID, s3USER.USERNAME AS [User], s3USER.ACCESSLEVEL AS [Sec Lvl], s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS Name, "
        SQLStmt = SQLStmt & "s3STAFFDEPARTMENTS.DEPARTMENT AS Department "
        ' The right outer joins keep every user row even when no staff or department record
        ' matches, in which case Name and Department come back null.
        SQLStmt = SQLStmt & "FROM s3STAFFDEPARTMENTS RIGHT OUTER JOIN "
        SQLStmt = SQLStmt & "s3STAFF ON s3STAFFDEPARTMENTS.SYSID = s3STAFF.DEPARTMENT RIGHT OUTER JOIN "
        SQLStmt = SQLStmt & "s3USER ON s3STAFF.USERid = s3USER.SYSID "
        ' ISNULL maps a null ENABLED to 'False', so a user with no flag set is treated as
        ' disabled.
        SQLStmt = SQLStmt & "WHERE ISNULL(s3USER.ENABLED,'False')='True' "
        SQLStmt = SQLStmt & "ORDER BY USERNAME ASC"

        myConnect = New System.Data.OleDb.OleDbDataAdapter(SQLStmt, myDad.myOleConnection)
        myTable = New DataTable("Users")
        myConnect.Fill(myTable)
        GridUsers.DataSource = myTable
        GridViewUsers.Columns(0).Visible = False
        GridViewUsers.Columns(2).Width = 60
        GridViewUsers.Columns(3).Width = 90
        GridViewUsers.Columns(4).Width = 100
    End Sub
    ''' <summary>
    ''' Refills a combo with enabled user names; Items is cleared first so repeated calls do not
    ''' duplicate entries.
    ''' </summary>
    Private Sub PopUserList(ByVal myCbox As DevExpress.XtraEditors.ComboBoxEdit)
        Dim Rs As New Recordset
        Dim SQLStmt As String = ""

        SQLStmt = "SELECT USERNAME FROM s3USER WHERE ISNULL(ENABLED,'False')='True' ORDER BY USERNAME ASC"
        ' A keyset cursor is used because ADO reports a real RecordCount for it; a forward-only
        ' cursor reports -1, and the loop below would then be skipped.
        Rs.Open(SQLStmt, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        myCbox.Properties.Items.Clear()
        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            Do While Not Rs.EOF
                myCbox.Properties.Items.Add(Rs.Fields("USERNAME").Value)
                Rs.MoveNext()
            Loop
        End If
        Rs.Close()
    End Sub
    ''' <summary>
    ''' myFields and myValues are placed into the INSERT as given, so values must already be valid
    ''' SQL literals, e.g. fields "SYSUSERSECINGROUPS,iUSERID,SYSUSERSECGROUPS" with values
    ''' "501,12,3".
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim SQLStmt As String
        Dim myCom As System.Data.OleDb.OleDbCommand

        SQLStmt = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        myCom = New System.Data.OleDb.OleDbCommand
        With myCom
            .CommandText = SQLStmt
            .Connection = myDad.myOleConnection
            ' ExecuteScalar runs the statement and its return value is discarded; any database
            ' error propagates to the caller's Try.
            .ExecuteScalar()
        End With
    End Sub
    ''' <summary>
    ''' Produces "UPDATE table SET field=value WHERE condition"; mySetVal must already be a SQL
    ''' literal, with quotes included for text.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim SQLStmt As String
        Dim myCom As System.Data.OleDb.OleDbCommand

        SQLStmt = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        myCom = New System.Data.OleDb.OleDbCommand
        With myCom
            .CommandText = SQLStmt
            .Connection = myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub
    ''' <summary>
    ''' myWhere must not be empty: "DELETE FROM t WHERE " is a syntax error, so the call would throw
    ''' rather than delete.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim SQLStmt As String
        Dim myCom As System.Data.OleDb.OleDbCommand

        SQLStmt = "DELETE FROM " & myTable & " WHERE " & myWhere
        myCom = New System.Data.OleDb.OleDbCommand
        With myCom
            .CommandText = SQLStmt
            .Connection = myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub
#End Region

#Region "Group Management"
    Private Sub btnAddNewGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewGroup.Click
        ' Trim rejects blank and whitespace-only names, but the untrimmed text is what gets
        ' checked and stored.
        If Trim(txtNewGroup.Text) <> "" Then
            Dim mySeed As Long

            ' GetNewSeed is called before the duplicate check, so it runs even when no row is
            ' inserted.
            mySeed = GetNewSeed(myDad)

            Try
                Dim myCount As Object
                ' OLE DB binds "?" placeholders by position, so the order of AddWithValue calls
                ' must match the order of the markers.
                Using myCheck As New System.Data.OleDb.OleDbCommand("SELECT COUNT(*) FROM agUSERSECGROUPS WHERE sGROUP=?", myDad.myOleConnection)
                    myCheck.Parameters.AddWithValue("?", txtNewGroup.Text)
                    myCount = myCheck.ExecuteScalar()
                End Using
                If CInt(myCount) = 0 Then
                    Using myCom As New System.Data.OleDb.OleDbCommand("INSERT INTO agUSERSECGROUPS (SYSUSERSECGROUPS,sGROUP) VALUES (?,?)", myDad.myOleConnection)
                        myCom.Parameters.AddWithValue("?", mySeed)
                        myCom.Parameters.AddWithValue("?", txtNewGroup.Text)
                        myCom.ExecuteNonQuery()
                    End Using
                    ' Refreshing with True also reloads the member grid for whichever group is
                    ' focused after rebinding.
                    Call PopGroups(GridGroups, GridViewGroups, True)
                    txtNewGroup.Text = ""
                    txtNewGroup.Focus()
                Else
                    Call cMsgBoxOK("Ok", "The Group you are trying to Add already Exists. Please try again.", "Exists", False, False)
                    txtNewGroup.Focus()
                    txtNewGroup.SelectAll()
                End If

            Catch ex As Exception
                Call cMsgBoxOK("Ok", "There was an Error Adding the New Security Group.", "Error", False, False)
            End Try

        Else
            Call cMsgBoxOK("Ok", "New Security Group cannot be Blank.", "Blank Data", False, False)
            txtNewGroup.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Returns True when at least one row matches myWhere; TOP 1 stops at the first hit, and the
    ''' keyset cursor gives a usable RecordCount.
    ''' </summary>
    Private Function Exists(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String) As Boolean
        Exists = False
        Dim SQLStmt As String
        Dim rs As New ADODB.Recordset
        SQLStmt = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        rs.Open(SQLStmt, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rs.RecordCount > 0 Then
            Exists = True
        End If
        rs.Close()
    End Function
    ''' <summary>
    ''' Runs only on a focused group and only when cMsgBox returns 1 for the Yes choice.
    ''' </summary>
    Private Sub btnDelGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelGroup.Click
        mySelRow = GridViewGroups.FocusedRowHandle
        If mySelRow >= 0 Then
            If cMsgBox("Yes", "No", "This will not only remove the Group but also remove All Users and Button Security associated with the Group. Are you sure you want to do this?", "Please Confirm", False, False) = 1 Then
                Try
                    Dim myGroupID As String = GridViewGroups.GetRowCellValue(mySelRow, "ID").ToString
                    ' Button, membership and exclusion rows keyed by the group ID are removed
                    ' together with the group row, so none are left pointing at a deleted group.
                    DelData("agUSERSECGROUPBTNS", "SYSUSERSECGROUPS=" & myGroupID)
                    DelData("agUSERSECINGROUPS", "SYSUSERSECGROUPS=" & myGroupID)
                    DelData("agUSERSECGROUPS", "SYSUSERSECGROUPS=" & myGroupID)
                    DelData("agUSERSECEX", "SYSUSERSECGROUPS=" & myGroupID)
                    Call PopGroups(GridGroups, GridViewGroups, True)
                    ' mySelRow here is the handle set by PopGroups on the rebound grid, not the
                    ' deleted group's old handle.
                    If GridViewGroups.RowCount > 0 Then
                        PopUsersInGroup(GridViewGroups.GetRowCellValue(mySelRow, "ID").ToString)
                    Else
                        ' A group ID of -1 is used so the member grid is rebound to a query that
                        ' returns no rows unless a group has that ID.
                        PopUsersInGroup(CStr(-1))
                    End If
                    Call cMsgBoxOK("Ok", "Security Group Removed.", "Done", False, False)
                Catch ex As Exception
                    Call cMsgBoxOK("Ok", "There was an Error Removing the Security Group.", "Error", False, False)
                End Try

            End If
        End If
    End Sub
    Private Sub GridGroups_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGroups.Click
    End Sub
#End Region

#Region "User Management"
    ''' <summary>
    ''' The caption comes from the focused group row rather than from myGroupID, so the two agree
    ''' only when callers pass the focused group's ID.
    ''' </summary>
    Private Sub PopUsersInGroup(ByVal myGroupID As String)
        mySelRow = GridViewGroups.FocusedRowHandle
        If mySelRow >= 0 Then
            gcUsersInGroup.Text = "Users Assigned to Group " & GridViewGroups.GetRowCellValue(mySelRow, "Group Name").ToString
        Else
            gcUsersInGroup.Text = "Users Assigned to Group "
        End If
        Dim myConnect As System.Data.OleDb.OleDbDataAdapter
        Dim myTable As DataTable
        Dim SQLStmt As String = ""

        SQLStmt = "SELECT agUSERSECINGROUPS.SYSUSERSECINGROUPS AS ID,agUSERSECINGROUPS.iUSERID AS USERID , s3USER.USERNAME AS [User], s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS Name "
        ' Joining outward from agUSERSECINGROUPS keeps every membership row, even one whose user
        ' or staff record is missing, with null User and Name.
        SQLStmt = SQLStmt & "FROM s3STAFF RIGHT OUTER JOIN "
        SQLStmt = SQLStmt & "s3USER ON s3STAFF.USERid = s3USER.SYSID RIGHT OUTER JOIN "
        SQLStmt = SQLStmt & "agUSERSECINGROUPS ON s3USER.SYSID = agUSERSECINGROUPS.iUSERID "
        SQLStmt = SQLStmt & "WHERE SYSUSERSECGROUPS = " & myGroupID

        myConnect = New System.Data.OleDb.OleDbDataAdapter(SQLStmt, myDad.myOleConnection)
        myTable = New DataTable("UsersInGroup")
        myConnect.Fill(myTable)
        GridUsersInGroup.DataSource = myTable

        ' ID and USERID are hidden but are read by btnRemoveUserFromGroup to target the delete.
        GridViewUsersInGroup.Columns(0).Visible = False
        GridViewUsersInGroup.Columns(1).Visible = False
        GridViewUsersInGroup.Columns(3).Width = 90

    End Sub
    ''' <summary>
    ''' Resolves the combo text to a user ID, checks for an existing membership, then inserts one
    ''' with a new seed and refreshes the member grid.
    ''' </summary>
    Private Sub btnAddUserToGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUserToGroup.Click
        mySelRow = GridViewGroups.FocusedRowHandle
        If mySelRow >= 0 Then
            Dim myUserID As Long = 0
            Using myUserCom As New System.Data.OleDb.OleDbCommand("SELECT TOP 1 SYSID FROM s3USER WHERE USERNAME=?", myDad.myOleConnection)
                myUserCom.Parameters.AddWithValue("?", cbAddUserToGroup.Text)
                Dim myResult As Object = myUserCom.ExecuteScalar()
                ' myUserID stays 0 when no user has that name, since Nothing and DBNull are both
                ' left unconverted, and 0 is then treated as not found.
                If myResult IsNot Nothing AndAlso Not IsDBNull(myResult) Then myUserID = CLng(myResult)
            End Using
            If myUserID <> 0 Then
                Dim myFields As String = ""
                Dim myValues As String = ""
                Dim myGroupID As String = ""

                myFields = "SYSUSERSECINGROUPS,iUSERID,SYSUSERSECGROUPS"

                myGroupID = GridViewGroups.GetRowCellValue(mySelRow, "ID").ToString()

                ' The values string is built from numbers only, e.g. seed 501, user 12 and group 3
                ' give "501,12,3".
                myValues = GetNewSeed(myDad).ToString & "," & myUserID.ToString & "," & myGroupID

                Try
                    ' The duplicate check uses the same user and group pair as the insert, so a
                    ' user cannot join the same group twice through this button.
                    If Not Exists("iUSERID", "agUSERSECINGROUPS", "iUSERID=" & myUserID.ToString & " AND SYSUSERSECGROUPS=" & myGroupID) Then
                        SaveData("agUSERSECINGROUPS", myFields, myValues)
                        mySelRow = GridViewGroups.FocusedRowHandle
                        PopUsersInGroup(GridViewGroups.GetRowCellValue(mySelRow, "ID").ToString)
                    Else
                        Call cMsgBoxOK("Ok", "The User you are trying to Add already Exists in the Group. Please try again.", "Exists", False, False)
                        cbAddUserToGroup.Focus()
                        cbAddUserToGroup.SelectAll()
                    End If
                Catch ex As Exception
                    Call cMsgBoxOK("Ok", "There was an Error Adding the User to the Group.", "Error", False, False)
                End Try
            Else
                Call cMsgBoxOK("Ok", "User Name does not exist.", "User Name Error", False, False)
            End If
        Else
            Call cMsgBoxOK("Ok", "Cannot Add User as there is no Group Selected.", "Error", False, False)
        End If
    End Sub
    ''' <summary>
    ''' The group handle is kept in myParRow because mySelRow is about to be reused for the member
    ''' grid.
    ''' </summary>
    Private Sub btnRemoveUserFromGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveUserFromGroup.Click
        mySelRow = GridViewUsersInGroup.FocusedRowHandle
        Dim myParRow As Integer = GridViewGroups.FocusedRowHandle
        If mySelRow >= 0 Then
            If cMsgBox("Yes", "No", "This will remove any associated security access for the user with the group. Are you sure you want to do this?", "Please Confirm", False, False) = 1 Then
                Try
                    ' The membership row is deleted by its own ID, then the user's exclusions for
                    ' this group are removed using the group's ID and the member's hidden USERID.
                    DelData("agUSERSECINGROUPS", "SYSUSERSECINGROUPS=" & GridViewUsersInGroup.GetRowCellValue(mySelRow, "ID").ToString)
                    DelData("agUSERSECEX", "SYSUSERSECGROUPS=" & GridViewGroups.GetRowCellValue(myParRow, "ID").ToString & " AND iUSERID=" & GridViewUsersInGroup.GetRowCellValue(mySelRow, "USERID").ToString)
                    mySelRow = GridViewGroups.FocusedRowHandle
                    PopUsersInGroup(GridViewGroups.GetRowCellValue(mySelRow, "ID").ToString)
                    Call cMsgBoxOK("Ok", "The user was Removed from the Group and no longer has the security access associated with it.", "Done", False, False)
                Catch ex As Exception
                    Call cMsgBoxOK("Ok", "There was an Error removing the user from the Group.", "Error", False, False)
                End Try
            End If
        End If
    End Sub
#End Region

    Private Sub frmUserSecurity_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Only the active tab's splitters are reset, using the same ratios as the toolbar handlers, so
    ''' hidden tabs keep their layout until they are shown.
    ''' </summary>
    Private Sub frmUserSecurity_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If myCurTab Is xtpView Then
            SplitContainerControl10.SplitterPosition = SplitContainerControl10.Width / 2
            SplitContainerControl9.SplitterPosition = xtpView.Height / 2
        End If
        If myCurTab Is xtpGroupAdmin Then SplitContainerControl1.SplitterPosition = xtpGroupAdmin.Width / 2
        If myCurTab Is xtpGroupSecAcc Then
            SplitContainerControl3.SplitterPosition = xtpGroupSecAcc.Width / 2
            SplitContainerControl2.SplitterPosition = xtpGroupSecAcc.Height / 2
        End If
        If myCurTab Is xtpSysBtnMaint Then
            SplitContainerControl4.SplitterPosition = xtpSysBtnMaint.Height / 2
            SplitContainerControl5.SplitterPosition = xtpSysBtnMaint.Width / 3
            SplitContainerControl6.SplitterPosition = SplitContainerControl5.Panel2.Width / 2
            SplitContainerControl7.SplitterPosition = xtpSysBtnMaint.Width / 1.5
        End If
    End Sub

    Private Sub GridUsers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridUsers.Click
    End Sub

#Region "Get Groups For User"
    ''' <summary>
    ''' Shows the focused user's groups, then loads buttons and exclusions for the focused group, or
    ''' clears both grids when the user has no groups.
    ''' </summary>
    Private Sub GetGroupsForUser()
        mySelRow = GridViewUsers.FocusedRowHandle
        If mySelRow >= 0 Then
            gcUserGroups.Text = "User " & GridViewUsers.GetRowCellValue(mySelRow, "User").ToString & " is currently assigned to these Security Groups"
            Dim myConnect As System.Data.OleDb.OleDbDataAdapter
            Dim myTable As DataTable
            Dim SQLStmt As String = ""
            Dim myUserID As String = GridViewUsers.GetRowCellValue(mySelRow, "ID").ToString

            SQLStmt = "SELECT agUSERSECGROUPS.SYSUSERSECGROUPS AS ID, agUSERSECGROUPS.sGROUP as [Group Name] "
            ' Joining outward from the membership table keeps every membership of the user, even
            ' one whose group row is missing, with a null ID and name.
            SQLStmt = SQLStmt & "FROM agUSERSECGROUPS RIGHT OUTER JOIN "
            SQLStmt = SQLStmt & "agUSERSECINGROUPS ON agUSERSECGROUPS.SYSUSERSECGROUPS = agUSERSECINGROUPS.SYSUSERSECGROUPS "
            SQLStmt = SQLStmt & "WHERE agUSERSECINGROUPS.iUSERID = " & myUserID
            SQLStmt = SQLStmt & " ORDER BY sGROUP"

            myConnect = New System.Data.OleDb.OleDbDataAdapter(SQLStmt, myDad.myOleConnection)
            myTable = New DataTable("Groups")
            myConnect.Fill(myTable)
            GridGroupsForUser.DataSource = myTable
            GridViewGroupsForUser.Columns(0).Visible = False
            GridViewGroupsForUser.Columns(1).Width = 200

            ' Buttons and exclusions are loaded only when the new groups grid has a selected row;
            ' otherwise both grids are bound to an empty table.
            If GridViewGroupsForUser.SelectedRowsCount > 0 Then
                GetButtonsForGroup1()

                ' The user row is read again from its focused handle because mySelRow is a shared
                ' field, and the call above may reassign it.
                mySelRow = GridViewUsers.FocusedRowHandle
                Dim myUserName As String = GridViewUsers.GetRowCellValue(mySelRow, "User").ToString

                mySelRow = GridViewGroupsForUser.FocusedRowHandle
                Dim myGroupID As String = GridViewGroupsForUser.GetRowCellValue(mySelRow, "ID").ToString
                Dim myGroupName As String = GridViewGroupsForUser.GetRowCellValue(mySelRow, "Group Name").ToString

                ' GetExclusions receives both IDs and both names, taken from the focused user and
                ' group rows.
                GetExclusions(myUserID, myGroupID, myUserName, myGroupName)
            Else
                Dim dt As New DataTable("Clear")
                GridBtnsForGroup.DataSource = dt
                GridUserEx.DataSource = dt
            End If

        End If
    End Sub
#End Region

    Private Sub GridSecAcc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSecAccGroups.Click
    End Sub

End Class
