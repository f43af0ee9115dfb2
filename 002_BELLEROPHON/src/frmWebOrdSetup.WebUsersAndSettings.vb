' Controls which enabled staff users are flagged as web users and shows each web user's access
' setup. FormStart loads the user grid, fills the lookup combo boxes and builds the tickable
' web-user list. The department combo filters both grids, and the show-web-users check box narrows
' only the user grid. Focusing a flagged row in the user grid shows the details panel and loads
' that user's filters and settings. Toggling the flag rewrites the staff record, clears the user's
' filter and settings rows, and writes a default settings row when the flag is turned on. Grids
' and commands use myDad.myOleConnection (OLE DB), while recordsets use myDad.myConnection (ADO).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Data
Imports DevExpress
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraCharts
Imports DevExpress.XtraScheduler
Imports ADODB
Imports DevExpress.XtraPrinting


Partial Public Class frmWebOrdSetup
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Uses the hovered control's Text as the help title. It falls back to "Help" when the
    ''' late-bound read throws or Text is empty, and the form and control names are passed on to
    ''' ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myTitle As String
        Try
            myTitle = sender.text
        Catch ex As Exception
            myTitle = "Help"
        End Try
        If myTitle = "" Then myTitle = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myTitle, Nothing)
    End Sub

    ''' <summary>
    ''' Descends into a control's children before attaching the handler, so controls nested in
    ''' panels and containers also get hover help. Running this again on the same controls would add
    ''' a second handler to each.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        For Each C As System.Windows.Forms.Control In ParentCont.Controls
            'Also recurse this method to get controls childs
            If C.Controls.Count > 0 Then ItterateControls(C)
            Try
                AddHandler C.MouseHover, AddressOf Me.DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Hover help is wired once, when the form loads, over the whole control tree.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure clearing myMum.bWEB does not stop
    ''' DelUserScreen from running with the form's Tag. Errors from both steps are swallowed.
    ''' </summary>
    Private Sub frmWebOrdSetup_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bWEB = False
        Catch ex As Exception

        End Try

        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' PopAllCombos also fills cboxOrdUsers through PopWebUserNames, so after this call all three
    ''' lists and every combo are loaded.
    ''' </summary>
    Public Sub FormStart()
        GetUsers()
        PopAllCombos()
        PopWebUsers()
    End Sub

    Private Sub PopAllCombos()
        Dim sSQL As String = ""

        ' No "ALL" entry is added, so an empty department text is what means "no department
        ' filter" in GetUsers and PopWebUsers.
        sSQL = "SELECT DEPARTMENT FROM s3STAFFDEPARTMENTS ORDER BY DEPARTMENT"
        PopComboBox(cboxDept, sSQL, "DEPARTMENT", False)
        PopWebUserNames()

        ' One customer-type query feeds both the order-filter and customer-filter combos, and the
        ' outlet query below does the same.
        sSQL = "SELECT DESCRIPTION FROM s3CUSTOMERTYPES ORDER BY DESCRIPTION"
        PopComboBox(cboxOrdCustTypes, sSQL, "DESCRIPTION", False)
        PopComboBox(cboxCustTypes, sSQL, "DESCRIPTION", False)

        sSQL = "SELECT NAME FROM s3SALESOUTLETS ORDER BY NAME"
        PopComboBox(cboxOrdSalesOutlets, sSQL, "NAME", False)
        PopComboBox(cboxOutlets, sSQL, "NAME", False)

        ' Only enabled staff who can sell are listed, each shown as forename, a space and surname,
        ' and sorted on that combined name.
        sSQL = "SELECT FORENAME+' '+SURNAME AS NAME FROM s3STAFF WHERE CANSELL='True' AND ENABLED='True' ORDER BY NAME"
        PopComboBox(cboxSales, sSQL, "NAME", False)
    End Sub

    Private Sub PopWebUserNames()
        Dim sSQL As String = ""

        ' This uses the same join as GetUsers but keeps only web users, whatever the department.
        ' Users without a staff row survive the RIGHT JOIN, but the ENABLED test then drops them
        ' because ISNULL turns the missing value into 'false'.
        sSQL = "SELECT s3USER.USERNAME , s3STAFF.FORENAME+' '+s3STAFF.SURNAME AS Name, s3STAFF.DIVISION, s3STAFF.DEPARTMENT AS DEPTID, s3STAFF.USERID, " & _
            "s3STAFFDEPARTMENTS.DEPARTMENT AS Dept, ISNULL(s3STAFF.WEBUSER,'False') AS WEB, s3STAFF.SYSID AS STAFFID " & _
            "FROM s3STAFF RIGHT OUTER JOIN " & _
            "s3USER ON s3STAFF.USERID = s3USER.SYSID LEFT OUTER JOIN " & _
            "s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID " & _
            "WHERE (ISNULL(s3STAFF.ENABLED, 'false') = 'true') AND ISNULL(s3STAFF.WEBUSER,'False')='True' " & _
            "ORDER BY USERNAME "

        ' Only USERNAME goes into the combo, and the other selected columns are ignored.
        PopComboBox(cboxOrdUsers, sSQL, "USERNAME", False)
    End Sub

    ''' <summary>
    ''' Saves the focused row handle and binds an empty table to clear the grid. It then rebuilds
    ''' the query from the department and web-only filters, binds the result and restores focus by
    ''' handle. A handle is a row position, so after a filter change the restored focus can land on
    ''' a different user.
    ''' </summary>
    Private Sub GetUsers()
        Cursor.Current = Cursors.WaitCursor
        Dim iSelectedRow As Integer = gvUser.FocusedRowHandle
        Dim myClearDt As New DataTable("Clear")
        gcUser.DataSource = myClearDt
        Dim sSQL As String = ""
        Dim sDept As String = ""
        Dim sShowWeb As String = ""

        ' Department text goes through CheckString before it is quoted into the WHERE clause, and
        ' blank or whitespace-only text adds no condition.
        If Trim(cboxDept.Text) <> "" Then
            sDept = " AND s3STAFFDEPARTMENTS.DEPARTMENT='" & CheckString(cboxDept.Text) & "'"
        End If
        If chkboxShowWebUsers.Checked Then
            sShowWeb = " AND ISNULL(s3STAFF.WEBUSER,'False')='True' "
        End If

        ' WEB is turned from null into 'False', so the row style and focus handlers can compare it
        ' with True.
        sSQL = "SELECT s3USER.USERNAME AS [User], s3STAFF.FORENAME+' '+s3STAFF.SURNAME AS Name, s3STAFF.DIVISION, s3STAFF.DEPARTMENT AS DEPTID, s3STAFF.USERID, " & _
          "s3STAFFDEPARTMENTS.DEPARTMENT AS Dept, ISNULL(s3STAFF.WEBUSER,'False') AS WEB, s3STAFF.SYSID AS STAFFID " & _
          "FROM s3STAFF RIGHT OUTER JOIN " & _
          "s3USER ON s3STAFF.USERID = s3USER.SYSID LEFT OUTER JOIN " & _
          "s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID " & _
          "WHERE (ISNULL(s3STAFF.ENABLED, 'false') = 'true') " & sDept & sShowWeb
        sSQL = sSQL & "ORDER BY [User]"

        Try
            Dim userDT As New DataTable("Users")
            Dim usercommand As New System.Data.OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
            usercommand.Fill(userDT)
            gcUser.DataSource = userDT

            ' These lookups depend on the SELECT aliases; an unknown column name throws here and
            ' ends up in the catch below.
            gvUser.Columns("DIVISION").Visible = False
            gvUser.Columns("USERID").Visible = False
            gvUser.Columns("DEPTID").Visible = False
            gvUser.Columns("WEB").Visible = False
            gvUser.Columns("STAFFID").Visible = False

            gvUser.Columns("Name").Width = 100
            gvUser.Columns("Dept").Width = 100

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the users list.", "Error", False, False)
        End Try

        Try
            ' If the saved handle is out of range for the new rows, the error is ignored.
            gvUser.FocusedRowHandle = iSelectedRow
        Catch ex As Exception

        End Try

        ' With no rows the focus handler never fires to hide the panel, so it is hidden here. When
        ' rows exist, the panel is left to gvUser_FocusedRowChanged.
        If gvUser.RowCount = 0 Then
            pDetails.Visible = False
            lblHide.Visible = True
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lists enabled web users in the selected department, with ID holding s3USER.SYSID, which is
    ''' hidden in the grid.
    ''' </summary>
    Private Sub PopWebUsers()
        Dim sSQL As String = ""
        Dim objColumn As System.Data.DataColumn
        ' This is an unbound Boolean column added after Fill; its default of False means every row
        ' starts unticked.
        objColumn = New System.Data.DataColumn("Tick")
        objColumn.DataType = GetType(Boolean)
        objColumn.DefaultValue = False
        Dim sDept As String = ""
        Dim sExtWhere As String = ""

        If Trim(cboxDept.Text) <> "" Then
            sDept = " AND s3STAFFDEPARTMENTS.DEPARTMENT='" & CheckString(cboxDept.Text) & "'"
        End If

        sSQL = "SELECT s3USER.SYSID AS ID, s3USER.USERNAME AS [User] " & _
          "FROM s3STAFF RIGHT OUTER JOIN " & _
          "s3USER ON s3STAFF.USERID = s3USER.SYSID LEFT OUTER JOIN " & _
          "s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID " & _
          "WHERE (ISNULL(s3STAFF.ENABLED, 'false') = 'true') AND ISNULL(WEBUSER,'False')='True' " & sDept
        sSQL = sSQL & "ORDER BY USERNAME"

        Try
            Dim userCommand As New System.Data.OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
            Dim userDT As New DataTable("WebUsers")
            userCommand.Fill(userDT)
            userDT.Columns.Add(objColumn)

            gcWebUsers.DataSource = userDT

            gvWebUsers.Columns("ID").Visible = False
            gvWebUsers.Columns("User").Width = 100
            gvWebUsers.Columns("Tick").Width = 30

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the Bellerophon LIVE users list.", "Error", False, False)
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        GetUsers()
    End Sub

    Private Sub chkboxShowWebUsers_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxShowWebUsers.CheckedChanged
        GetUsers()
    End Sub

    ''' <summary>
    ''' This stays empty because choosing an item also changes Text, which raises TextChanged below.
    ''' </summary>
    Private Sub cboxDept_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxDept.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Every edit of the department text re-runs both grid queries.
    ''' </summary>
    Private Sub cboxDept_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxDept.TextChanged
        GetUsers()
        PopWebUsers()
    End Sub

    ''' <summary>
    ''' A flagged user is unset and an unflagged user is set. Only unsetting asks for confirmation,
    ''' and a cMsgBox result of 1 counts as Yes.
    ''' </summary>
    Private Sub btnSetAsWebUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetAsWebUser.Click
        If gvUser.FocusedRowHandle < 0 Then Exit Sub

        Dim bConfirm As Boolean = True
        Dim bCurrentSetting As Boolean = False
        Dim bSetting As Boolean = False

        ' The cell value is converted late-bound to Boolean on assignment.
        bCurrentSetting = gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "WEB")

        If bCurrentSetting = True Then
            'already
            bSetting = False
        Else
            bSetting = True
        End If

        If bCurrentSetting = True Then
            If cMsgBox("Yes", "No", "Unsetting this user as a Bellerophon LIVE user will remove all the access setup for them." & Chr(13) & _
                       Chr(10) & "Are you sure you want to do this?", "Please Confirm", False, False) = 1 Then
                bConfirm = True
            Else
                bConfirm = False
            End If
        End If

        If bConfirm = True Then
            Cursor.Current = Cursors.WaitCursor
            'do the real work
            'Set user as Bellerophon LIVE user
            Try
                ' bSetting.ToString gives True or False, which is quoted as a literal. This update
                ' keys on the staff SYSID, while the deletions below key on USERID.
                UpdateData("s3STAFF", "WEBUSER", "'" & bSetting.ToString & "'", "SYSID=" & gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "STAFFID").ToString)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error setting/unsetting the selected user.", "Error", False, False)
            End Try

            ' Filters and settings are cleared in both directions, so a newly set user starts from
            ' an empty access setup. Each step has its own Try, so one failure does not stop the
            ' rest.
            Try
                DelUserAccess(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error removing the selected users access.", "Error", False, False)
            End Try

            Try
                DelData("agWEBUSERSETTINGS", "iUSERID=" & gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error removing the selected users settings.", "Error", False, False)
            End Try

            If bSetting = True Then
                'create user setting record
                Try
                    Dim sFields As String = "SYSWEBUSERSETTINGS,iUSERID,bREADONLY,bVIEWPRICE"
                    ' The new row gets its key from GetNewSeed and defaults to read-only False and
                    ' view-price True.
                    Dim lNewSysid As Long = GetNewSeed(myDad)
                    Dim sValues As String = lNewSysid.ToString & "," & gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString & ","
                    sValues = sValues & "'False','True'"
                    SaveData("agWEBUSERSETTINGS", sFields, sValues)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error updating the user settings.", "Error", False, False)
                End Try
            End If

            ' All three lists are reloaded so the grid colours, the tick list and cboxOrdUsers
            ' show the new flag.
            GetUsers()
            PopWebUsers()
            PopWebUserNames()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Deletes the order, customer and sales filter rows for the user. There is no handler here, so
    ''' the first failure skips the remaining deletes and reaches the caller's catch.
    ''' </summary>
    Private Sub DelUserAccess(ByVal sUserID As String)
        DelData("agWEBUSERCUSTFILTER", "iUSERID=" & sUserID)
        DelData("agWEBUSERORDFILTER", "iUSERID=" & sUserID)
        DelData("agWEBUSERSALESFILTER", "iUSERID=" & sUserID)
    End Sub

    ''' <summary>
    ''' Builds the statement by joining strings, so callers must pass values already written as SQL
    ''' literals. ExecuteScalar runs it and its result is discarded.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim cmSetup As New OleDb.OleDbCommand
        Dim sSQL As String = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        cmSetup.CommandText = sSQL

        cmSetup.Connection = myDad.myOleConnection
        cmSetup.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' For example, UpdateData("s3STAFF", "WEBUSER", "'True'", "SYSID=42") runs UPDATE s3STAFF SET
    ''' WEBUSER='True' WHERE SYSID=42.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim cmSetup As New OleDb.OleDbCommand
        Dim sSQL As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        cmSetup.CommandText = sSQL

        cmSetup.Connection = myDad.myOleConnection
        cmSetup.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' For example, DelData("agWEBUSERCUSTFILTER", "iUSERID=7") runs DELETE FROM
    ''' agWEBUSERCUSTFILTER WHERE iUSERID=7, removing every matching row.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim sSQL As String = "DELETE FROM " & myTable & " WHERE " & myWhere
        Dim cmSetup As New OleDb.OleDbCommand
        cmSetup.CommandText = sSQL

        cmSetup.Connection = myDad.myOleConnection
        cmSetup.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Negative handles are ignored and leave the panel as it was. For a web user, the caption and
    ''' all details are loaded before the panel is shown.
    ''' </summary>
    Private Sub gvUser_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvUser.FocusedRowChanged
        If e.FocusedRowHandle < 0 Then Exit Sub

        If gvUser.GetRowCellValue(e.FocusedRowHandle, "WEB") = True Then
            lblUser.Text = "Current Setup for user '" + gvUser.GetRowCellValue(e.FocusedRowHandle, "User") + "'"
            GetUserWebDetails()
            pDetails.Visible = True
            lblHide.Visible = False
        Else
            pDetails.Visible = False
            lblHide.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Every loader receives USERID, the s3USER key, not STAFFID, which matches the iUSERID columns
    ''' that the toggle deletes from.
    ''' </summary>
    Private Sub GetUserWebDetails()
        Dim sCurrentUserID As String = gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString

        PopOrdFilterUsers(sCurrentUserID)
        PopOrdFilterCustomerTypes(sCurrentUserID)
        PopOrdFilterOutlets(sCurrentUserID)
        PopCustFilterCustomers(sCurrentUserID)
        PopCustFilterCustomerTypes(sCurrentUserID)
        PopCustFilterOutlets(sCurrentUserID)
        PopSalesPeople(sCurrentUserID)
        PopWebSettingsForUser(sCurrentUserID)
    End Sub

    Private Sub PopWebSettingsForUser(ByVal sUserID As String)
        Dim mycompany As Recordset
        Dim sSQL As String = ""

        mycompany = New Recordset
        ' Only the first settings record is read. With no record, the check boxes are
        ' cleared.
        sSQL = "SELECT TOP 1 * FROM agWEBUSERSETTINGS WHERE iUSERID=" & sUserID
        ' A keyset cursor is opened so that RecordCount gives a real count for the test below.
        mycompany.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        Try
            If mycompany.RecordCount > 0 Then
                chkReadOnly.Checked = mycompany.Fields("bREADONLY").Value
                chkViewPrice.Checked = mycompany.Fields("bVIEWPRICE").Value
            Else
                chkReadOnly.Checked = False
                chkViewPrice.Checked = False
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the user Bellerophon LIVE user settings.", "Error", False, False)
        End Try

        ' Close sits outside the Try, so the recordset is closed even after a display error.
        mycompany.Close()
    End Sub

    ''' <summary>
    ''' Web users are drawn black on yellow. The Try covers rows whose WEB value cannot be read or
    ''' compared.
    ''' </summary>
    Private Sub gvUser_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles gvUser.RowStyle
        Try
            If gvUser.GetRowCellValue(e.RowHandle, "WEB") = True Then
                e.Appearance.BackColor = Color.Yellow
                e.Appearance.ForeColor = Color.Black
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the items before opening the recordset, so a failing query leaves the list empty. An
    ''' "ALL" entry is added first only when the flag is set and rows exist. The loop then adds
    ''' exactly RecordCount raw field values; for example, three departments give three items, or
    ''' four with "ALL".
    ''' </summary>
    Private Sub PopComboBox(ByVal myCombobox As DevExpress.XtraEditors.ComboBoxEdit, ByVal mySQL As String, ByVal myShowField As String, Optional ByVal bAddALLText As Boolean = True)
        Dim mycompany As Recordset
        Dim anycount As Integer
        Dim counter As Integer
        Try
            mycompany = New Recordset
            counter = 0
            myCombobox.Properties.Items.Clear()
            mycompany.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If mycompany.RecordCount > 0 Then
                mycompany.MoveFirst()
                If bAddALLText = True Then myCombobox.Properties.Items.Add("ALL")
                For counter = 0 To mycompany.RecordCount - 1
                    myCombobox.Properties.Items.Add(mycompany.Fields(myShowField).Value)
                    mycompany.MoveNext()
                Next
            End If
            mycompany.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Box Choices.", "Error", False, False)
        End Try
    End Sub

End Class
