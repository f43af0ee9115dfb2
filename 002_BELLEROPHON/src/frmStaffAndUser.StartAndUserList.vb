' Fills the staff grid and, for the focused staff member, the user panel, and hooks hover help
' onto the form's controls. FormStart runs PopUsersLIST and fills the drop-down lists. Focusing a
' grid row then calls GetStaffDetails and GetUserDetails, which read the hidden STAFFID, USERID
' and RETAILOUTLET columns of the focused row. The bLoadDetails and bCont flags are shared with
' the check-box handlers and gate their database writes. On dispose, the form clears myMum.bStaff
' and calls DelUserScreen, with any error ignored.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports IDAutomation.Windows.Forms.LinearBarCode
Imports System.Drawing.Imaging
Imports System.Data.OleDb
Imports ADODB

Partial Public Class frmStaffAndUser
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Declarations"
#End Region

#Region "Form Variables"
#End Region

#Region "Set Contextual Help"
    ''' <summary>
    ''' The help topic is the hovered control's text, read late-bound. It falls back to "Help" when
    ''' the control has no readable Text or the text is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strTopic As String
        Try
            strTopic = sender.text
        Catch ex As Exception
            strTopic = "Help"
        End Try
        If strTopic = "" Then strTopic = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, strTopic, Nothing)
    End Sub

    ''' <summary>
    ''' Recurses into each child before hooking it, so every descendant gets the MouseHover handler.
    ''' The container passed in, here the form itself, is not hooked.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim oCont As Control
        For Each oCont In ParentCont.Controls
            If oCont.Controls.Count > 0 Then ItterateControls(oCont)
            Try
                AddHandler oCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

#End Region

    Private Sub frmStaffAndUser_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        Try
            myMum.bStaff = False
        Catch ex As Exception

        End Try

        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try

    End Sub

    Public Sub FormStart()

        ' Items 2 and 3 are Customer Service and Can Sell. bLoadDetails is raised around the
        ' change, as during loading, so the check-box handlers skip their database writes.
        If cnstbHelpDeskVer Or cnstbCRMVer Then
            bLoadDetails = True
            clboxOpts.Items(2).Enabled = False
            clboxOpts.Items(3).Enabled = False
            bLoadDetails = False
        End If

        ' No filter option starts selected, so the first pick raises SelectedIndexChanged.
        rgOpts.SelectedIndex = -1
        ' With the default id of 0, PopUsersLIST restores the previously focused row handle
        ' instead of searching for a staff id.
        PopUsersLIST()
        PopCombo(cboxDivision, "SELECT DIVISION FROM s3STAFFDIVISIONS ORDER BY DIVISION", "DIVISION")
        PopCombo(cboxDept, "SELECT DEPARTMENT FROM s3STAFFDEPARTMENTS ORDER BY DEPARTMENT", "DEPARTMENT")
        PopCombo(cboxOutlet, "SELECT NAME FROM s3SALESOUTLETS ORDER BY NAME", "NAME")
        PopCombo(cboxCustType, "SELECT DESCRIPTION FROM s3CUSTOMERTYPES ORDER BY DESCRIPTION", "DESCRIPTION")
        PopAccessLevel()

    End Sub

    ''' <summary>
    ''' The list is cleared first, so an empty result leaves the combo with no items. Each row adds
    ''' the value of myDispField.
    ''' </summary>
    Private Sub PopCombo(ByVal myCombo As ComboBoxEdit, ByVal mySQL As String, ByVal myDispField As String)
        Dim rs As ADODB.Recordset = New ADODB.Recordset
        rs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        myCombo.Properties.Items.Clear()

        If rs.RecordCount > 0 Then
            Do While Not rs.EOF
                myCombo.Properties.Items.Add(rs.Fields(myDispField).Value)
                rs.MoveNext()
            Loop
        End If
        rs.Close()
    End Sub

    Private Sub PopUsersLIST(Optional ByVal iNewID As Long = 0)
        Dim mySQL, mySQLCNT As String
        Dim dsUsers As OleDb.OleDbDataAdapter
        Dim dtb As System.Data.DataTable
        Dim iRow As Short
        Dim iCNT, iReselectRowHandle As Integer
        Dim myCOL As System.Data.DataColumn
        Dim cmdCNT As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim mySQLFILTER, mySQLEnabled, mySQLDisbled, mySQLKick As String

        Try
            '=========================================================================================================
            'SQL to pull back the staff and associated users
            '=========================================================================================================
            mySQL = ""
            mySQLCNT = ""
            iRow = 0
            ' Remembered so the same row handle can be refocused after the grid is rebound.
            iReselectRowHandle = gvStaff.FocusedRowHandle
            iCNT = 0

            ' The Tick column is added to the table before Fill, so it comes first and defaults to
            ' False. The later edit loop skips index 0 so only this column stays editable.
            myCOL = New System.Data.DataColumn("Tick")
            myCOL.DataType = GetType(System.Boolean)
            myCOL.DefaultValue = False

            'Build the filter for enabled\Disabled\Kicked
            mySQLFILTER = ""
            mySQLEnabled = ""
            mySQLDisbled = ""
            mySQLKick = ""
            ' A checked filter item hides one group. Item 0 hides enabled users, item 1 hides
            ' disabled users, and item 2 hides staff with no user row.
            If clbFilterOpts.Items(0).CheckState = CheckState.Checked Then mySQLEnabled = " (s3USER.ENABLED<>'True' OR s3USER.ENABLED IS NULL) AND "
            If clbFilterOpts.Items(1).CheckState = CheckState.Checked Then mySQLDisbled = " (s3USER.ENABLED<>'False' OR s3USER.ENABLED IS NULL) AND "
            If clbFilterOpts.Items(2).CheckState = CheckState.Checked Then mySQLKick = " (s3USER.ENABLED IS NOT NULL) AND "

            If mySQLEnabled <> "" Or mySQLDisbled <> "" Or mySQLKick <> "" Then mySQLFILTER = " WHERE "
            mySQLFILTER = mySQLFILTER & mySQLEnabled & mySQLDisbled & mySQLKick

            ' Only "AND " is cut off, which keeps the trailing space before ORDER BY. For example,
            ' " WHERE  (s3USER.ENABLED IS NOT NULL) AND " becomes " WHERE  (s3USER.ENABLED IS NOT
            ' NULL) ".
            If mySQLFILTER <> "" Then mySQLFILTER = Mid(mySQLFILTER, 1, Len(mySQLFILTER) - 4)

            mySQL = "SELECT s3STAFF.SYSID AS STAFFID, ISNULL(s3USER.SYSID,-1) AS USERID,s3STAFF.RETAILOUTLET, s3STAFF.FORENAME AS Forename, s3STAFF.SURNAME AS Surname, ISNULL(s3STAFF.DIVISION, '') AS Division, "
            mySQL = mySQL & "s3STAFFDEPARTMENTS.DEPARTMENT AS Dept, s3STAFF.ENABLED AS [Show In Lists],'' AS Space, ISNULL(s3USER.USERNAME,'') AS UserName, s3USER.ACCESSLEVEL AS Lvl, "
            mySQL = mySQL & "ISNULL(s3USER.ENABLED,'False') AS [User Enabled], s3CUSTOMERTYPES.DESCRIPTION AS CustType "
            mySQL = mySQL & "FROM s3CUSTOMERTYPES RIGHT OUTER JOIN "
            mySQL = mySQL & "s3USER ON s3CUSTOMERTYPES.SYSID = s3USER.CUSTTYPE RIGHT OUTER JOIN "
            mySQL = mySQL & "s3STAFF ON s3USER.SYSID = s3STAFF.USERid LEFT OUTER JOIN "
            mySQL = mySQL & "s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID "
            mySQL = mySQL & mySQLFILTER
            mySQL = mySQL & "ORDER BY Forename, Surname"
            ' COUNT(s3USER.SYSID) skips nulls, so staff with no user are not counted. The same
            ' filter is applied, and a failed count leaves iCNT at 0.
            mySQLCNT = "SELECT COUNT (s3USER.SYSID) AS CNT "
            mySQLCNT = mySQLCNT & "FROM s3CUSTOMERTYPES RIGHT OUTER JOIN "
            mySQLCNT = mySQLCNT & "s3USER ON s3CUSTOMERTYPES.SYSID = s3USER.CUSTTYPE RIGHT OUTER JOIN "
            mySQLCNT = mySQLCNT & "s3STAFF ON s3USER.SYSID = s3STAFF.USERid LEFT OUTER JOIN "
            mySQLCNT = mySQLCNT & "s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID "
            mySQLCNT = mySQLCNT & mySQLFILTER
            cmdCNT.CommandText = mySQLCNT
            cmdCNT.Connection = myDad.myOleConnection
            Try
                iCNT = cmdCNT.ExecuteScalar
            Catch ex As Exception
            End Try

            dsUsers = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
            dtb = New System.Data.DataTable("Staff")
            dtb.Columns.Add(myCOL)
            dsUsers.Fill(dtb)
            gcStaff.DataSource = dtb

            gvStaff.Columns("STAFFID").Visible = False
            gvStaff.Columns("USERID").Visible = False
            gvStaff.Columns("Show In Lists").Visible = False
            gvStaff.Columns("User Enabled").Visible = False
            gvStaff.Columns("RETAILOUTLET").Visible = False

            gvStaff.Columns("Space").OptionsColumn.ShowCaption = False
            gvStaff.Columns("Space").Width = 20

            gvStaff.Columns("Lvl").Width = 35

            gvStaff.Columns("Tick").OptionsColumn.ShowCaption = False
            gvStaff.Columns("Tick").Width = 40

            ' Starting at 1 leaves column 0, Tick, editable, so the bulk tick options can set it.
            For iRow = 1 To gvStaff.Columns.Count - 1
                gvStaff.Columns(iRow).OptionsColumn.AllowEdit = False
            Next

            Try
                ' A nonzero iNewID focuses the row with that STAFFID. Otherwise the saved handle
                ' is restored. Any error here is ignored and the focus is left as it is.
                If Not iNewID = 0 Then
                    For iRow = 0 To gvStaff.RowCount - 1
                        If gvStaff.GetRowCellValue(iRow, "STAFFID") = iNewID Then
                            gvStaff.FocusedRowHandle = iRow
                            Exit For
                        End If
                    Next
                Else
                    gvStaff.FocusedRowHandle = iReselectRowHandle
                End If
            Catch ex As Exception

            End Try

            ' The caption shows the grid row count next to the separate user count, so the two can
            ' differ.
            GroupControl2.Text = "Staff Members and their User Details. Staff(" & gvStaff.RowCount.ToString & "), Users(" & iCNT.ToString & ")"
            ' An empty list triggers the Clear button's handler.
            If gvStaff.RowCount = 0 Then btnClear.PerformClick()

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Users List.", "Error", False, False)
        End Try
    End Sub

    Private Sub gvStaff_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvStaff.FocusedRowChanged
        ' Handles below zero are skipped. These occur when no data row is focused.
        If e.FocusedRowHandle >= 0 Then
            pbStaffImage.Enabled = True
            clboxOpts.Enabled = True
            btnUpdateStaff.Enabled = True
            pUserDetails.Visible = True
            ' A fresh row lets check-box changes write again, until ItemChecking clears bCont on a
            ' refused Can Sell uncheck.
            bCont = True

            GetStaffDetails()
            GetUserDetails()

        End If
    End Sub

    Private Sub GetUserDetails()
        ' The query maps a missing user to USERID -1, so staff with no user get no user panel.
        If gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID") = -1 Then
            pUserDetails.Visible = False
        Else
            pUserDetails.Visible = True

            ' For an existing user the name cannot be edited, and the Update button replaces Save.
            txtUserName.Properties.ReadOnly = True
            lblUserName.Text = "User Name"
            txtUserName.Text = CType(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "UserName"), String)
            cboxAccess.Text = Convert.ToString(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "Lvl"))
            cboxCustType.Text = Convert.ToString(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "CustType"))
            chkUserEnabled.Checked = CType(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "User Enabled"), Boolean)
            btnSaveUser.Visible = False
            btnUpdateUser.Visible = True

            GetUserPassword()
        End If
    End Sub

    Private Sub GetUserPassword()
        Dim cmd As OleDbCommand = New OleDbCommand
        Dim mySQL As String = ""
        Dim strPassword As String = ""

        ' The lookup is parameterised by the focused row's USERID. If the query or Decrypt throws,
        ' the password box is left blank.
        mySQL = "SELECT PASSWORD FROM s3USER WHERE SYSID=?"
        cmd.CommandText = mySQL
        cmd.Parameters.AddWithValue("@SYSID", gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID"))
        cmd.Connection = myDad.myOleConnection
        Try
            strPassword = cmd.ExecuteScalar
            txtPassword.Text = Decrypt(strPassword)
        Catch ex As Exception
            txtPassword.Text = ""
        End Try
    End Sub

End Class
