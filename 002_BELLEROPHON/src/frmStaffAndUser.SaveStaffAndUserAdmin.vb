' Maintains staff records and runs bulk actions on the staff/user admin form. Staff edits and new
' staff both pass CheckStaffDetailErrors before any write. A new s3STAFF row is inserted with
' fixed default flags, then SaveOpts and SaveOutlets overwrite those flags and add outlet links,
' keyed by the SYSID from GetNewSeed. The reset, kick and enable/disable actions walk every
' gvStaff row, act on rows whose Tick is True and whose USERID is not -1, and clear Tick as they
' go. Most successful changes end with PopUsersLIST reloading the staff grid.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Data.DataRow
Imports DevExpress.XtraGrid.Columns
Imports System.IO
Imports ADODB

Partial Public Class frmStaffAndUser
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Flips the code-required flag of the focused outlet row. A stored "NO" is written as 'True',
    ''' and any other value, such as "YES", is written as 'False'. The outlet grid is then reloaded
    ''' from the focused staff member's RETAILOUTLET value, so it shows the stored state.
    ''' </summary>
    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Dim myDefault As Boolean = False

        If gvOutlets.GetRowCellValue(gvOutlets.FocusedRowHandle, "CodeReq") = "NO" Then
            myDefault = True
        End If
        UpdateData("s3STAFFOUTLETS", "sCODEREQ", "'" & myDefault.ToString & "'", "SYSID=" & gvOutlets.GetRowCellValue(gvOutlets.FocusedRowHandle, "ID").ToString, myDad)
        GetUserSalesOutlets(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "RETAILOUTLET"))
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtForename.Text = ""
        txtSurname.Text = ""
        txtRole.Text = ""
        txtEmail.Text = ""
        cboxDept.Text = ""
        cboxDivision.Text = ""

        ' bLoadDetails stays True while the option ticks and the outlet grid are reset, and is set
        ' back to False as the last step.
        bLoadDetails = True

        ' Option index 0 (enabled) is ticked and indexes 1 to 3 are cleared, which matches the
        ' defaults the new-staff INSERT writes.
        clboxOpts.Items.Item(0).CheckState = CheckState.Checked
        clboxOpts.Items.Item(1).CheckState = CheckState.Unchecked
        clboxOpts.Items.Item(2).CheckState = CheckState.Unchecked
        clboxOpts.Items.Item(3).CheckState = CheckState.Unchecked

        ' An empty table leaves the outlet grid with zero rows, so SaveOutlets has nothing to
        ' insert until outlets are added again.
        gcOutlets.DataSource = New DataTable("Clear")

        pbStaffImage.Image = Nothing

        ' With clboxOpts disabled, btnSaveNewStaff_Click skips SaveOpts and SaveOutlets, and the
        ' new row keeps the INSERT defaults.
        pbStaffImage.Enabled = False
        clboxOpts.Enabled = False
        btnUpdateStaff.Enabled = False

        txtForename.Focus()

        pUserDetails.Visible = False

        bLoadDetails = False
    End Sub

    ''' <summary>
    ''' Writes the edited details back to the focused staff row, but only when validation returns an
    ''' empty message. Name, role and email pass through CheckString. The department name is turned
    ''' into its SYSID with GetID. Division is the only value sent as an OLE DB parameter.
    ''' </summary>
    Private Sub btnUpdateStaff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateStaff.Click
        Dim mySQL As String = ""
        Dim mySQLError As String = ""

        mySQLError = CheckStaffDetailErrors()
        If mySQLError = "" Then
            Dim myUpdate As OleDb.OleDbCommand = New OleDb.OleDbCommand

            'this is an update
            Dim myDeptID As Long
            Dim myEMail As String
            Dim myForename As String
            Dim mySurname As String
            Dim myRole As String
            myForename = CheckString(Trim(txtForename.Text))
            mySurname = CheckString(Trim(txtSurname.Text))
            myRole = CheckString(txtRole.Text)
            myEMail = CheckString(txtEmail.Text())

            myDeptID = GetID("SYSID", "s3STAFFDEPARTMENTS", "DEPARTMENT='" & CheckString(cboxDept.Text) & "'", myDad)

            mySQL = "UPDATE s3STAFF SET FORENAME = '" & myForename & "',"
            mySQL = mySQL & "SURNAME ='" & mySurname & "',"
            mySQL = mySQL & "ROLE ='" & myRole & "',"
            ' OLE DB binds parameters by position, so the one "?" here must match the one
            ' parameter added below.
            mySQL = mySQL & "DIVISION = ?,"
            myUpdate.Parameters.AddWithValue("DIVISION", cboxDivision.Text)
            mySQL = mySQL & "DEPARTMENT =" & myDeptID.ToString & ","
            mySQL = mySQL & "EMAIL ='" & myEMail & "'"
            mySQL = mySQL & " WHERE SYSID='" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "STAFFID").ToString & "'"

            myUpdate.CommandText = mySQL
            myUpdate.Connection = myDad.myOleConnection

            Try
                ' The UPDATE returns no rows, so ExecuteScalar is only used to run it. On success
                ' the grid is reloaded with 0. On failure a generic message is shown and the
                ' exception goes no further.
                myUpdate.ExecuteScalar()
                PopUsersLIST(0)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error updating the details.", "Error", False, False)
            End Try

        Else
            cMsgBoxOK("Ok", mySQLError, "Information", False, False)

        End If

    End Sub

    ''' <summary>
    ''' Inserts a new staff member after validation and a Yes answer (cMsgBox returns 1 for the
    ''' first button). Two separate seeds become SYSID and STAFFID. The row starts with USERID 0,
    ''' CANSELL 'False', RETAILOUTLET 0, ENABLED 'True', CUSTSERV 'False' and SALESMANAGER 'False'.
    ''' Options and outlets are written afterwards against the new SYSID.
    ''' </summary>
    Private Sub btnSaveNewStaff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNewStaff.Click
        Dim mySQL As String = ""
        Dim mySQLError As String = ""

        mySQLError = CheckStaffDetailErrors()
        If mySQLError = "" Then

            If cMsgBox("Yes", "No", "Are you sure you want to save the new staff member?", "Please Confirm", False, False) = 1 Then
                Dim myUpdate As OleDb.OleDbCommand = New OleDb.OleDbCommand

                'there are three elements to the details: the actual required details followed by the options followed by the outlets
                'save the detail info...
                Dim myDeptID As Long
                Dim myEMail As String
                Dim myForename As String
                Dim mySurname As String
                Dim myRole As String
                Dim mySYSID As Long
                Dim myStaffID As Long
                Dim myID As Long


                mySQL = ""
                myForename = CheckString(Trim(txtForename.Text))
                mySurname = CheckString(Trim(txtSurname.Text))
                myRole = CheckString(txtRole.Text)
                myEMail = CheckString(txtEmail.Text())

                myDeptID = GetID("SYSID", "s3STAFFDEPARTMENTS", "DEPARTMENT='" & CheckString(cboxDept.Text) & "'", myDad)
                ' Each GetNewSeed call gives a new value, so SYSID and STAFFID come from two
                ' calls.
                myID = GetNewSeed(myDad)
                mySYSID = myID.ToString
                myID = GetNewSeed(myDad)
                myStaffID = myID.ToString

                mySQL = "INSERT INTO s3STAFF "
                mySQL = mySQL & "(SYSID,STAFFID,FORENAME,SURNAME,ROLE,DIVISION,DEPARTMENT,USERID,"
                mySQL = mySQL & "EMAIL,CANSELL,RETAILOUTLET,ENABLED,CUSTSERV,SALESMANAGER) VALUES "
                mySQL = mySQL & "(" & mySYSID.ToString & ","
                mySQL = mySQL & myStaffID.ToString & ",'"
                mySQL = mySQL & myForename & "','"
                mySQL = mySQL & mySurname & "','"
                mySQL = mySQL & myRole & "',"
                mySQL = mySQL & "?,"
                myUpdate.Parameters.AddWithValue("DIVISION", cboxDivision.Text)
                mySQL = mySQL & myDeptID.ToString & ","
                mySQL = mySQL & "0,'"
                mySQL = mySQL & myEMail & "','False',0,'True','False','False')"
                myUpdate.CommandText = mySQL
                myUpdate.Connection = myDad.myOleConnection

                Try
                    myUpdate.ExecuteScalar()

                    'options: these are defaulted off-- turn them on if that is what the user is wanting
                    If clboxOpts.Enabled Then
                        SaveOpts(mySYSID.ToString)

                        'insert the outlets
                        If clboxOpts.Items.Item(3).CheckState = CheckState.Checked Then
                            SaveOutlets(mySYSID.ToString)
                        End If
                    End If

                    ' The third filter option is cleared, then the list is reloaded with the new
                    ' SYSID passed to PopUsersLIST.
                    clbFilterOpts.Items.Item(2).CheckState = CheckState.Unchecked
                    PopUsersLIST(mySYSID)

                Catch ex As Exception
                    ' This catch covers the INSERT and the later option and outlet writes. If a
                    ' later write fails, the s3STAFF row already exists.
                    cMsgBoxOK("Ok", "Error saving the new details.", "Error", False, False)

                End Try
            End If

        Else
            cMsgBoxOK("Ok", mySQLError, "Information", False, False)

        End If
    End Sub

    ''' <summary>
    ''' Writes the four option ticks to s3STAFF with one UpdateData call each. Item indexes 0 to 3
    ''' map to ENABLED, SALESMANAGER, CUSTSERV and CANSELL. Each value is the quoted text of
    ''' Boolean.ToString, for example 'True'.
    ''' </summary>
    Private Sub SaveOpts(ByVal myID As String)
        Dim myVal As Boolean = False

        'user enabled
        If clboxOpts.Items.Item(0).CheckState = CheckState.Checked Then
            myVal = True
        Else
            myVal = False
        End If
        UpdateData("s3STAFF", "ENABLED", "'" & myVal.ToString & "'", "SYSID=" & myID, myDad)

        'user is a Sales Manager
        If clboxOpts.Items.Item(1).CheckState = CheckState.Checked Then
            myVal = True
        Else
            myVal = False
        End If
        UpdateData("s3STAFF", "SALESMANAGER", "'" & myVal.ToString & "'", "SYSID=" & myID, myDad)

        'user is a Cust Service
        If clboxOpts.Items.Item(2).CheckState = CheckState.Checked Then
            myVal = True
        Else
            myVal = False
        End If
        UpdateData("s3STAFF", "CUSTSERV", "'" & myVal.ToString & "'", "SYSID=" & myID, myDad)

        'this staff member can sell at sales outlets
        If clboxOpts.Items.Item(3).CheckState = CheckState.Checked Then
            myVal = True
        Else
            myVal = False
        End If
        UpdateData("s3STAFF", "CANSELL", "'" & myVal.ToString & "'", "SYSID=" & myID, myDad)
    End Sub

    ''' <summary>
    ''' Creates one outlet-group id, stores it in the staff row's RETAILOUTLET, then inserts one
    ''' s3STAFFOUTLETS row per outlet-grid row. Each inserted row gets its own seed and shares the
    ''' group id. Example: a grid row with OUTLETID 12, CodeReq "YES" and Def blank gives the values
    ''' "seed,group,12,'True','False'".
    ''' </summary>
    Private Sub SaveOutlets(ByVal myID As String)
        Dim n As Integer = 0
        Dim i As Long
        Dim myDataLine As String = ""


        'add new user outlets
        Dim myCodeReq As Boolean = False
        Dim myDef As Boolean = False
        Dim myOutlet As String
        Dim myOutletID As Long

        myOutletID = GetNewSeed(myDad)
        ' RETAILOUTLET is set even when the grid has no rows, in which case no link rows follow.
        UpdateData("s3STAFF", "RETAILOUTLET", CStr(myOutletID), "SYSID=" & myID, myDad)

        For n = 0 To gvOutlets.RowCount - 1
            'add the user outlet
            If gvOutlets.GetRowCellValue(n, "CodeReq") = "YES" Then
                myCodeReq = True
            Else
                myCodeReq = False
            End If
            If gvOutlets.GetRowCellValue(n, "Def") = "X" Then
                myDef = True
            Else
                myDef = False
            End If

            myOutlet = gvOutlets.GetRowCellValue(n, "OUTLETID").ToString

            'inserts
            i = GetNewSeed(myDad)
            myDataLine = i.ToString & "," & myOutletID.ToString & ","
            ' OUTLETID is inserted unquoted, so the grid value must be numeric text.
            myDataLine = myDataLine & myOutlet & ",'" & myCodeReq.ToString & "','" & myDef.ToString & "'"
            InsertData("s3STAFFOUTLETS", "SYSID,sSTAFFOUTLETID,sOUTLETID,sCODEREQ,sDEFAULT", myDataLine, myDad)
        Next
    End Sub

    ''' <summary>
    ''' Returns the message of the first failed check and focuses that control. An empty string
    ''' means every check passed. Checks run in this order: forename, surname, division, department.
    ''' The division and department text must exactly match an entry in the combo's item list, so
    ''' free-typed text is rejected.
    ''' </summary>
    Private Function CheckStaffDetailErrors() As String
        Dim ErrInfo As String = ""

        'forename cannot be null
        If Trim(txtForename.Text) = "" Then
            txtForename.Focus()
            Return "The Forename cannot be blank."
        End If

        'surname cannot be null
        If Trim(txtSurname.Text) = "" Then
            txtSurname.Focus()
            Return "The Surname cannot be blank."
        End If

        'Division must be selected from the combo
        If cboxDivision.Properties.Items.Contains(cboxDivision.Text) = False Then
            cboxDivision.Focus()
            Return "The Division is not valid."
        End If

        'Department must be selected from the combo
        If cboxDept.Properties.Items.Contains(cboxDept.Text) = False Then
            cboxDept.Focus()
            Return "The Department is not valid."
        End If

        Return ErrInfo
    End Function

    ''' <summary>
    ''' For each ticked row with a user, sends an EVERYBODYOUT alert and records a LOGOUT movement
    ''' for that user. A user who already has an EVERYBODYOUT message waiting is reported and
    ''' skipped. The summary message only appears if at least one logout row was written.
    ''' </summary>
    Private Sub bbiReset_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiReset.ItemClick
        If cMsgBox("Yes", "No", "Reset the ticked Users? (This will also physically log the user out if they are already logged in.)", "Please Confirm", False, False) = 1 Then
            Dim myCheck As Boolean = False
            Dim n As Integer = 0
            Dim i As OleDb.OleDbCommand
            Dim y As Long
            Dim ErrInfo As Exception
            Dim ErrInfo2 As Exception
            Dim myDataLine As String = ""
            Dim myDate As String
            Dim myTime As String
            Dim myID As String
            Dim myValue As Boolean = False

            For n = 0 To gvStaff.RowCount - 1
                If gvStaff.GetRowCellValue(n, "Tick") = True Then
                    If gvStaff.GetRowCellValue(n, "USERID") <> -1 Then

                        ' CondRecordCount counts messages already waiting for this USERID, so the
                        ' same alert is not queued twice.
                        If CondRecordCount(myDad, "s3USERMESSAGES", "SENTTO=" & gvStaff.GetRowCellValue(n, "USERID").ToString & " AND MESSAGE='EVERYBODYOUT'") > 0 Then
                            cMsgBoxOK("Ok", "The user '" + gvStaff.GetRowCellValue(n, "UserName") + "' already has a reset message waiting for them. They must attempt to login before it can be cleared.", "Information", False, False)
                        Else

                            myCheck = False
                            Try
                                SystemALERT(myDad, gvStaff.GetRowCellValue(n, "USERID").ToString, "EVERYBODYOUT")
                            Catch ErrInfo2
                                myCheck = True
                            End Try

                            ' myCheck is only True when SystemALERT threw, so a logout is recorded
                            ' only after the alert was sent.
                            If myCheck = False Then

                                'first register the LOGOUT for this user:
                                y = GetNewSeed(myDad)
                                myID = y.ToString
                                'update the movements file
                                i = New OleDb.OleDbCommand
                                ' The time column gets a fixed date prefix, so only the time of
                                ' day varies. The date is stored separately in the cnstDTBINFORMAT
                                ' format.
                                myTime = Format(Now(), "01/01/1901 HH:mm:ss")
                                myDate = Format(Now, cnstDTBINFORMAT)

                                myDataLine = "INSERT INTO s3USERMOVEMENTS " & _
                                      "(SYSID,USERID,STATUS,sDATE,sTIME,sIPADDRESS,sPCNAME) " & _
                                      "VALUES (" & _
                                      myID.ToString & "," & _
                                      gvStaff.GetRowCellValue(n, "USERID").ToString & ",'" & _
                                      "LOGOUT" & "','" & _
                                      myDate & "','" & _
                                      myTime & "','" & _
                                      "RESET" & "','" & _
                                      cnstPCNAME & "')"

                                Try
                                    i.CommandText = myDataLine
                                    i.Connection = myDad.myOleConnection
                                    i.ExecuteScalar()
                                    myValue = True
                                Catch ErrInfo
                                    cMsgBoxOK("Ok", "Error recording the logout for the user '" + gvStaff.GetRowCellValue(n, "UserName") + "'.", "Error", False, False)
                                End Try
                            End If
                        End If
                    End If

                    ' Tick is cleared for every ticked row, whether it was reset, skipped or
                    ' failed.
                    gvStaff.SetRowCellValue(n, "Tick", False)
                End If
            Next

            If myValue Then
                cMsgBoxOK("Ok", "The ticked users have been reset.", "Information", False, False)
            End If
        End If

    End Sub

    Private Sub bbiEnable_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiEnable.ItemClick
        If cMsgBox("Yes", "No", "Are you sure you want to enable the ticked users?", "Please Confirm", False, False) = 1 Then
            EnableUsers(True)
        End If
    End Sub

    Private Sub bbiDisable_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiDisable.ItemClick
        If cMsgBox("Yes", "No", "Are you sure you want to disable the ticked users?", "Please Confirm", False, False) = 1 Then
            EnableUsers(False)
        End If
    End Sub

    ''' <summary>
    ''' Sets s3USER.ENABLED to 'True' or 'False' for each ticked row that has a user. Before each
    ''' update it calls MaxUsersReached, and the first time that returns True the loop stops. The
    ''' refresh and summary only happen when the limit was not hit and at least one user changed.
    ''' </summary>
    Private Sub EnableUsers(ByVal myOpt As Boolean)
        Dim n As Integer
        Dim r As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim myUsersExceeded As Boolean = False
        Dim myUsersChanged As Boolean = False

        n = 0
        For n = 0 To gvStaff.RowCount - 1
            If gvStaff.GetRowCellValue(n, "Tick") = True Then
                If gvStaff.GetRowCellValue(n, "USERID") <> -1 Then

                    ' The count is taken again for every row, so it includes users enabled earlier
                    ' in this same loop. The check also runs when disabling.
                    If MaxUsersReached() = False Then
                        'this staff member has a user profile
                        Dim mySQL As String = "UPDATE s3USER SET ENABLED = '" & myOpt.ToString & "' WHERE SYSID=" & gvStaff.GetRowCellValue(n, "USERID").ToString

                        r.CommandText = mySQL
                        r.Connection = myDad.myOleConnection
                        r.ExecuteScalar()

                        myUsersChanged = True
                    Else
                        myUsersExceeded = True
                        ' Leaving here skips the Tick clear, so this row and all later ticked rows
                        ' stay ticked.
                        Exit For

                    End If
                End If

                gvStaff.SetRowCellValue(n, "Tick", False)
            End If
        Next

        If myUsersExceeded Then
            cMsgBoxOK("Ok", "Some users were not re-enabled as the number of users active in the system would have exceeded your current license agreement.", "Information", False, False)
        Else
            If myOpt Then
                If myUsersChanged Then
                    PopUsersLIST(0)
                    cMsgBoxOK("Ok", "All the Ticked Users have been Enabled.", "Information", False, False)
                End If
            Else
                If myUsersChanged Then
                    PopUsersLIST(0)
                    cMsgBoxOK("Ok", "All the Ticked Users have been Disabled.", "Information", False, False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when cnstSysMaxUsers is positive and the number of users with
    ''' ENABLED='True' is strictly greater than it. A limit of 0 or less means no limit. Example:
    ''' with a limit of 5, 6 enabled users gives True and 5 gives False. A keyset cursor is used so
    ''' RecordCount reports the row count.
    ''' </summary>
    Private Function MaxUsersReached() As Boolean
        Dim ErrCode As Boolean = False
        Dim rs As Recordset
        Dim myQry As String

        If cnstSysMaxUsers > 0 Then

            'check how many users are active in the system and compare to the max licensed number of users allowed to connect
            myQry = "SELECT COUNT(SYSID) AS USERCNT FROM s3USER WHERE (ENABLED='True')"
            rs = New Recordset
            rs.Open(myQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rs.RecordCount > 0 Then
                'get the no of users in the system
                If FixNullInt(rs.Fields("USERCNT").Value) > cnstSysMaxUsers Then
                    ErrCode = True
                End If
            End If

        End If

        Return ErrCode
    End Function

    ''' <summary>
    ''' Sends EVERYBODYOUT to each ticked row with a user. Unlike reset, it neither checks for
    ''' waiting messages nor records a logout. A failure on one row is reported and the loop
    ''' continues. The outer Try ignores any other exception.
    ''' </summary>
    Private Sub bbiKick_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiKick.ItemClick

        If cMsgBox("Yes", "No", "Kick the ticked users from the system?", "Please Confirm", False, False) = 1 Then
            Dim c As Boolean = False
            Dim n As Integer = 0

            Try
                n = 0
                For n = 0 To gvStaff.RowCount - 1
                    If gvStaff.GetRowCellValue(n, "Tick") = True Then
                        If gvStaff.GetRowCellValue(n, "USERID") <> -1 Then
                            Try
                                SystemALERT(myDad, gvStaff.GetRowCellValue(n, "USERID"), "EVERYBODYOUT")
                                c = True
                            Catch ErrInfo2 As Exception
                                cMsgBoxOK("Ok", "Unable to kick the user '" + gvStaff.GetRowCellValue(n, "UserName") + "'.", "Error", False, False)
                            End Try
                        End If

                        gvStaff.SetRowCellValue(n, "Tick", False)
                    End If
                Next

            Catch ErrInfo As Exception
            End Try

            If c Then
                cMsgBoxOK("Ok", "The ticked users were kicked.", "Information", False, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The popup opens only on a right-click while a data row is focused (row handle 0 or more), at
    ''' the cursor's screen position.
    ''' </summary>
    Private Sub gcStaff_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gcStaff.MouseClick
        If gvStaff.FocusedRowHandle >= 0 Then
            If e.Button = MouseButtons.Right Then
                Dim MyPoint As New Point(Cursor.Position.X, Cursor.Position.Y)
                PopupMenu3.ShowPopup(BarManager1, MyPoint)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Create User is enabled only for a staff member with no user profile (USERID -1).
    ''' </summary>
    Private Sub PopupMenu3_BeforePopup(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PopupMenu3.BeforePopup
        If gvStaff.FocusedRowHandle >= 0 Then
            If gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID") = -1 Then
                bbiCreateUser.Enabled = True
            Else
                bbiCreateUser.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the user panel in create mode. The suggested name is the lower-cased first letter of
    ''' the forename followed by the lower-cased surname; for example, forename "Ab" and surname
    ''' "Cd" give "acd".
    ''' </summary>
    Private Sub bbiCreateUser_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCreateUser.ItemClick
        pUserDetails.Visible = True
        lblUserName.Text = "Suggested User Name"
        txtUserName.Properties.ReadOnly = False
        txtUserName.Text = LCase(Mid(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "Forename"), 1, 1))
        txtUserName.Text = LCase(txtUserName.Text + gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "Surname"))
        txtPassword.Text = ""
        cboxAccess.Text = ""
        cboxCustType.Text = ""

        ' Showing only the Save button sends the panel's input to btnSaveUser_Click instead of the
        ' update path.
        btnSaveUser.Visible = True
        btnUpdateUser.Visible = False
    End Sub

    ''' <summary>
    ''' Fills the access combo with the levels 0 up to myDad.SecClear inclusive. For example, a
    ''' SecClear of 3 gives "0" to "3". CheckUserDetailErrors rejects any access text not in this
    ''' list.
    ''' </summary>
    Private Sub PopAccessLevel()
        cboxAccess.Properties.Items.Clear()

        'the staff member's access may exceed that of the current user setting it up:
        'you should not be able to change someone's access level to better than your own

        Dim n As Int16
        For n = 0 To myDad.SecClear
            cboxAccess.Properties.Items.Add(n.ToString)
        Next

    End Sub

    Private Sub cboxAccess_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboxAccess.ButtonClick
    End Sub

    Private Sub cboxAccess_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxAccess.SelectedIndexChanged
    End Sub
End Class
