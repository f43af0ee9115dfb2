' Shows which enabled staff are currently logged in, optionally narrowed to one department, and
' lists the screens the selected user has open. FormStart fills the department combo and then the
' user grid; focusing a user row, the refresh button or the timer loads that user's rows from
' agUSERINSCREENS into the second grid. Both queries go through myDad's connections, so myDad must
' be set before FormStart runs. On disposal the form clears a flag on mymum and removes its own
' screen record.
Imports System.Data.OleDb

Public Class frmUserInScreens
    ''' <summary>
    ''' Supplies the ADODB and OleDb connections and is passed on to help and screen removal.
    ''' </summary>
    Public myDad As frmBellerophon
    Public mymum As mySysMenu

#Region "Help routines"
    ''' <summary>
    ''' Text is read late-bound, so a sender without a Text member throws and falls back to "Help",
    ''' as does empty text.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        ' try to get the text value but if we fail set to "Help"
        Dim sTitle As String
        Try
            sTitle = sender.text
        Catch ex As Exception
            sTitle = "Help"
        End Try

        If sTitle = "" Then sTitle = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sTitle, Nothing)

    End Sub

    ''' <summary>
    ''' Recurses into children first, so every control at any depth gets the hover help handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        For Each cont As Control In ParentCont.Controls
            If cont.Controls.Count > 0 Then ItterateControls(cont)
            ' set the help
            Try
                AddHandler cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)

    End Sub
#End Region

    ''' <summary>
    ''' Departments are filled before the user query, which reads cboxDept.Text.
    ''' </summary>
    Public Sub FormStart()
        PopDepts()
        GetUsersLoggedIn()
    End Sub
    Private Sub PopDepts()
        ' pop dept combo
        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset
        ' populate Department
        sSQL = "SELECT DEPARTMENT FROM s3STAFFDEPARTMENTS ORDER BY DEPARTMENT"
        ' A keyset cursor is used so RecordCount returns a real count rather than -1.
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        cboxDept.Properties.Items.Clear()
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            While rs.EOF = False
                cboxDept.Properties.Items.Add(rs.Fields.Item("DEPARTMENT").Value)
                rs.MoveNext()
            End While
        End If
        rs.Close()
    End Sub
#Region "Users logged in"
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        GetUsersLoggedIn()
    End Sub

    Private Sub GetUsersLoggedIn()
        Cursor.Current = Cursors.WaitCursor
        Dim sSQL As String = ""
        Dim sDept As String = ""
        ' build dept part of SQL
        If Trim(cboxDept.Text) <> "" Then sDept = " AND s3STAFFDEPARTMENTS.DEPARTMENT=? "
        ' we only want the staff who are logged in
        sSQL = "SELECT s3USER.USERNAME AS [User], s3STAFF.FORENAME+' '+s3STAFF.SURNAME AS Name, s3STAFF.DIVISION, s3STAFF.DEPARTMENT AS DEPTID, s3STAFF.USERid, "
        sSQL += "s3STAFFDEPARTMENTS.DEPARTMENT AS Dept, (SELECT TOP (1) STATUS "
        sSQL += "FROM s3USERMOVEMENTS AS s3usermovements_1 "
        sSQL += "WHERE (s3STAFF.USERid = USERID) "
        sSQL += "ORDER BY SYSID DESC) AS STAT "
        sSQL += "FROM s3STAFF LEFT OUTER JOIN "
        sSQL += "s3USER ON s3STAFF.USERid = s3USER.SYSID LEFT OUTER JOIN "
        sSQL += "s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID "
        ' A NULL ENABLED counts as 'false', so such staff are left out.
        sSQL += "WHERE (ISNULL(s3STAFF.ENABLED, 'false') = 'true') AND "
        sSQL += "((SELECT TOP (1) STATUS "
        sSQL += "FROM s3USERMOVEMENTS AS s3usermovements_1 "
        sSQL += "WHERE (s3STAFF.USERid = USERID) "
        ' The department clause goes after the closing bracket, and its surrounding spaces keep it
        ' apart from ORDER BY.
        sSQL += "ORDER BY SYSID DESC) = 'LOGIN') " & sDept
        sSQL += "ORDER BY [User]"

        Try
            Dim da As New System.Data.OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
            If sDept <> "" Then da.SelectCommand.Parameters.AddWithValue("@DEPARTMENT", cboxDept.Text)
            Dim dt As New DataTable("Users")
            da.Fill(dt)
            gcUser.DataSource = dt
            ' set  column specific information
            gvUser.Columns("DIVISION").Visible = False
            gvUser.Columns("USERid").Visible = False
            gvUser.Columns("DEPTID").Visible = False
            gvUser.Columns("Name").Width = 100
            gvUser.Columns("Dept").Width = 100
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error populating the users list.", "Error", False, False)
        End Try
        ' Runs after the catch as well, so the cursor is always restored.
        Cursor.Current = Cursors.Default
    End Sub
#End Region

    ''' <summary>
    ''' Lists the user's screen entries, newest first.
    ''' </summary>
    Private Sub PopUserScreens(ByVal myUserID As String)
        Dim sSQL As String = ""
        sSQL = "SELECT vMODULE AS Module, vSCREEN AS Screen, dDATETIMEIN AS DateTimeIn "
        sSQL += "FROM agUSERINSCREENS "
        sSQL += "WHERE iUSERID=? ORDER BY dDATETIMEIN DESC"
        Try
            Dim dp As New System.Data.OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
            dp.SelectCommand.Parameters.AddWithValue("@USERID", myUserID)
            Dim dt As New DataTable("UserScreens")
            dp.Fill(dt)
            gcScreen.DataSource = dt
            gvScreen.Columns("Module").Width = 200
            gvScreen.Columns("Screen").Width = 200
            gvScreen.Columns("DateTimeIn").Width = 120
            gvScreen.Columns("DateTimeIn").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            ' The format only takes effect because FormatType is set to DateTime just above.
            gvScreen.Columns("DateTimeIn").DisplayFormat.FormatString = "dd/MM/yyyy HH:mm"
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error populating the user screens list.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Each step has its own Try so one failing does not skip the other; a non-numeric Tag makes
    ''' CLng throw, and that error is swallowed.
    ''' </summary>
    Private Sub frmUserInScreens_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bUsersInScreens = False
        Catch ex As Exception
        End Try
        Try
            s3GBCode.DelUserScreen(CLng(Me.Tag), myDad, 0L)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub gcUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gcUser.Click

    End Sub

    Private Sub gvUser_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvUser.FocusedRowChanged
        ' A negative handle means no data row is focused; the label is cleared and the screens
        ' grid is left as it was.
        If e.FocusedRowHandle >= 0 Then
            ' get all the screens for user
            Me.lblUser.Text = "Current Open screens for user '" + gvUser.GetRowCellValue(e.FocusedRowHandle, "User") + "'"
            PopUserScreens(gvUser.GetRowCellValue(e.FocusedRowHandle, "USERid"))
        Else
            Me.lblUser.Text = ""
        End If
    End Sub

    Private Sub btnRefreshScreens_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshScreens.Click
        If gvUser.FocusedRowHandle >= 0 Then
            ' get all the screens for user
            PopUserScreens(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERid"))
        End If
    End Sub

    ''' <summary>
    ''' Reloads the focused user's screens on each tick, so the list stays current without
    ''' reselecting.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' get all the screens for user
        If gvUser.FocusedRowHandle >= 0 Then
            PopUserScreens(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERid"))
        End If
    End Sub

    Private Sub cboxDept_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxDept.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Fires on every text change, including each keystroke, and reruns the full user query.
    ''' </summary>
    Private Sub cboxDept_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxDept.TextChanged
        GetUsersLoggedIn()

    End Sub
End Class
