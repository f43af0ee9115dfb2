' Manages report-store groups: a grid of groups, the users and reports linked to the focused
' group, and lists of candidate users and reports that can be linked to it. The focused group row
' drives the rest: its hidden ID is read and passed to PopUsersInGroup and PopReportsInGroup, and
' every assign or delete button does nothing unless a group row is focused. Each Pop method
' rebuilds its grid from a fresh query with an editable Boolean Tick column added ahead of the
' queried columns. The buttons act on ticked rows and then call the matching Pop method to
' refresh. The radio groups serve as one-shot command menus that reset themselves after each
' choice.
Partial Public Class frmReportStore1
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Report Groups"

    Private Sub btnDeleteGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteGroup.Click

        ' A negative handle means no data row is focused, so the button does nothing.
        If gvReportGroups.FocusedRowHandle >= 0 Then

            'chk results of ouput, if yes then del else do nothing
            If cMsgBox("Yes", "No", "This will also remove any reports and users assigned to the groups. Are you sure you want to delete the ticked groups?", "Please Confirm", False, False) <> 1 Then Exit Sub

            Dim i As Integer = 0
            ' Walks row handles 0 to RowCount-1 and deletes every ticked group, not just the
            ' focused one.
            For i = 0 To gvReportGroups.RowCount - 1

                If gvReportGroups.GetRowCellValue(i, "Tick") = True Then

                    ' For each ticked group, rows keyed on its SYSREPORTSTOREGROUPS are deleted
                    ' from four tables: its user links and report links first, then the group row
                    ' itself, then agREPORTSTOREUSERREPS.
                    DeleteData("agREPORTSTOREUSERS", "SYSREPORTSTOREGROUPS=" & gvReportGroups.GetRowCellValue(i, "ID").ToString, myDad)
                    DeleteData("agREPORTSTOREREPORTS", "SYSREPORTSTOREGROUPS=" & gvReportGroups.GetRowCellValue(i, "ID").ToString, myDad)
                    DeleteData("agREPORTSTOREGROUPS", "SYSREPORTSTOREGROUPS=" & gvReportGroups.GetRowCellValue(i, "ID").ToString, myDad)
                    DeleteData("agREPORTSTOREUSERREPS", "SYSREPORTSTOREGROUPS=" & gvReportGroups.GetRowCellValue(i, "ID").ToString, myDad)

                End If

            Next

            'Reload Requests
            PopReportGroups()

            ' The reload may leave no row focused, for example when every group was deleted.
            If gvReportGroups.FocusedRowHandle >= 0 Then
                PopReportsInGroup(gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString())
                PopUsersInGroup(gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString())

            Else
                ' With no focused group, both child grids are rebuilt for the ID "-1" rather than
                ' for a real group, and the rename button's caption, which holds the focused
                ' group's name, is blanked.
                PopReportsInGroup("-1")
                PopUsersInGroup("-1")
                btnRenameGroup.Text = ""
            End If


        End If
    End Sub

    Private Sub PopReportGroups()

        Try

            ' The focused handle is saved so focus can be put back on the same position once the
            ' grid is rebound.
            Dim myIndex As Integer = gvReportGroups.FocusedRowHandle

            Dim i As Integer = 0

            Dim dtClear As New DataTable("Clear")
            ' An empty table is bound first, and the filled table is bound only after the query
            ' succeeds.
            gcReportGroups.DataSource = dtClear

            Dim dataCol As New DataColumn("Tick")
            dataCol.DataType = GetType(System.Boolean)
            ' Because Tick is added to the table before Fill, it becomes the first column, and
            ' every filled row starts unticked.
            dataCol.DefaultValue = False

            'Make a sql statement
            Dim ssql As String = ""

            ssql = "SELECT SYSREPORTSTOREGROUPS AS ID, vGROUPNAME AS [Group Name] FROM agREPORTSTOREGROUPS ORDER BY vGROUPNAME"

            Dim oleDA As New System.Data.OleDb.OleDbDataAdapter(ssql, myDad.myOleConnection)
            Dim dspr As New DataTable("ReportGroups")

            dspr.Columns.Add(dataCol)

            oleDA.Fill(dspr)

            gcReportGroups.DataSource = dspr

            ' The ID column is hidden but still read through GetRowCellValue by the other methods.
            gvReportGroups.Columns("ID").Visible = False
            gvReportGroups.Columns("Tick").OptionsColumn.ShowCaption = False
            gvReportGroups.Columns("Tick").Width = 40
            gvReportGroups.Columns("Group Name").Width = 200

            For i = 0 To gvReportGroups.Columns.Count - 1
                ' Only the column named colTick stays editable, so users can tick rows but cannot
                ' change the data.
                If gvReportGroups.Columns(i).Name = "colTick" Then

                    gvReportGroups.Columns(i).OptionsColumn.AllowEdit = True
                Else

                    gvReportGroups.Columns(i).OptionsColumn.AllowEdit = False
                End If
            Next

            ' Errors when restoring focus are ignored, so a stale handle after rows are deleted
            ' does not trigger the error box below.
            Try
                gvReportGroups.FocusedRowHandle = myIndex
            Catch ex As Exception

            End Try


        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Getting Report Groups List.", "Error", False, False)
        Finally

        End Try

    End Sub

    Private Sub gvReportGroups_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvReportGroups.FocusedRowChanged


        ' Only data rows (handles of 0 or more) update the captions and child grids.
        If e.FocusedRowHandle >= 0 Then
            GroupControl1.Text = "Users in Report Group " + gvReportGroups.GetRowCellValue(e.FocusedRowHandle, "Group Name")
            GroupControl4.Text = "Reports in Group " + gvReportGroups.GetRowCellValue(e.FocusedRowHandle, "Group Name")
            ' The group name is kept in the rename button's caption, and btnDeleteGroup blanks it
            ' when no group is left focused.
            btnRenameGroup.Text = gvReportGroups.GetRowCellValue(e.FocusedRowHandle, "Group Name")

            'Populate users/reports of Report Group
            PopUsersInGroup(gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString())
            PopReportsInGroup(gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString())
        End If

    End Sub

#End Region

#Region "Report Store Users"

    Private Sub rgTickUsers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgTickUsers.SelectedIndexChanged

        ' The reset to -1 at the end raises this event again, and this guard makes that second
        ' call do nothing.
        If rgTickUsers.SelectedIndex >= 0 Then

            Select Case rgTickUsers.SelectedIndex
                Case 0 'Tick All
                    ' Options 0 and 1 tick or untick every row of the candidate users grid through
                    ' Tick. Options 2 and 3 both reload the list using the current department
                    ' text.
                    Tick(gvUsers, True, False)

                Case 1 'UnTick All
                    Tick(gvUsers, False, False)

                Case 2 'Get All
                    PopUsers(cboxDept.Text)

                Case 3
                    PopUsers(cboxDept.Text)
                Case Else

            End Select

            ' Clearing the selection lets the same option be picked again, because the event fires
            ' only when the index changes.
            rgTickUsers.SelectedIndex = -1

        End If


    End Sub

    ''' <summary>
    ''' Fills the candidate users grid, in which ID is s3USER.SYSID. That value is what
    ''' btnAssignUsersToGroup stores as iUSERID.
    ''' </summary>
    Private Sub PopUsers(ByVal myDept As String)

        Try

            Dim i As Integer = 0

            'Make a sql statement
            Dim ssql As String = ""

            'Get Disbursements
            Dim dtClear As New DataTable("Clear")
            gcUsers.DataSource = dtClear

            Dim dataCol As New DataColumn("Tick")
            dataCol.DataType = GetType(System.Boolean)
            dataCol.DefaultValue = False

            Dim myOptions As String = ""
            ' The placeholder text set in cboxDept_LostFocus means no filter, so this literal must
            ' match the one used there.
            Dim useDept As Boolean = Not myDept = "Choose Dept..."
            If useDept Then
                ' A positional OleDb parameter is used here. For example, "Finance" adds the
                ' condition on DEPARTMENT and binds "Finance" to the single "?".
                myOptions = " AND s3STAFFDEPARTMENTS.DEPARTMENT=? "
            End If

            ssql = ""

            ssql = "SELECT s3USER.SYSID AS ID, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS Name, s3STAFFDEPARTMENTS.DEPARTMENT AS Dept "
            ssql &= "FROM s3STAFF LEFT OUTER JOIN "
            ' The right join keeps users that have no staff row. The ENABLED test in the WHERE
            ' clause then drops them again, because their ENABLED value is NULL and cannot equal
            ' 'True'.
            ssql &= "s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID RIGHT OUTER JOIN "
            ssql &= "s3USER ON s3STAFF.USERid = s3USER.SYSID "
            ssql = ssql & "WHERE (s3STAFF.ENABLED = 'True') " & myOptions
            ssql &= "ORDER BY s3STAFF.FORENAME, s3STAFF.SURNAME"

            Dim myCmd As New System.Data.OleDb.OleDbCommand(ssql, myDad.myOleConnection)
            If useDept Then
                myCmd.Parameters.AddWithValue("?", myDept)
            End If

            Dim oleDA As New System.Data.OleDb.OleDbDataAdapter(myCmd)
            Dim dspr As New DataTable("Users")

            dspr.Columns.Add(dataCol)

            oleDA.Fill(dspr)

            gcUsers.DataSource = dspr

            gvUsers.Columns("ID").Visible = False
            gvUsers.Columns("Tick").OptionsColumn.ShowCaption = False
            gvUsers.Columns("Tick").Width = 40
            gvUsers.Columns("Name").Width = 100
            gvUsers.Columns("Dept").Width = 100


            For i = 0 To gvUsers.Columns.Count - 1
                If gvUsers.Columns(i).Name = "colTick" Then
                    gvUsers.Columns(i).OptionsColumn.AllowEdit = True
                Else

                    gvUsers.Columns(i).OptionsColumn.AllowEdit = False
                End If
            Next

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Getting Users List.", "Error", False, False)
        Finally

        End Try

    End Sub

    Private Sub cboxDept_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxDept.EditValueChanged

    End Sub

    Private Sub cboxDept_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxDept.GotFocus

        ' Entering the box clears the gray placeholder text so the user types on an empty, black
        ' field.
        If cboxDept.Text = "Choose Dept..." Then
            cboxDept.Properties.Appearance.ForeColor = Color.Black
            cboxDept.Text = ""
        End If

    End Sub

    Private Sub cboxDept_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxDept.LostFocus

        ' Leaving the box empty puts back the gray placeholder text, which PopUsers reads as "no
        ' department filter".
        If cboxDept.Text = "" Then
            cboxDept.Properties.Appearance.ForeColor = Color.Gray
            cboxDept.Text = "Choose Dept..."
        End If

    End Sub

    Private Sub cboxDept_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxDept.SelectedIndexChanged

    End Sub

    Private Sub PopDepts()
        Dim rs As New ADODB.Recordset
        Dim sSQL As String = ""
        sSQL = "SELECT DEPARTMENT FROM s3STAFFDEPARTMENTS ORDER BY DEPARTMENT"

        ' A keyset cursor is opened so that RecordCount returns the real row count used in the
        ' check below.
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            Do While Not rs.EOF = True
                ' Each department name is appended to the combo's existing items, which are not
                ' cleared first.
                Me.cboxDept.Properties.Items.Add(rs.Fields("DEPARTMENT").Value)
                rs.MoveNext()

            Loop

        End If

        rs.Close()

    End Sub

    Private Sub rgTickRepsInGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgTickRepsInGroup.SelectedIndexChanged

        If rgTickRepsInGroup.SelectedIndex >= 0 Then

            ' Options 0 and 1 tick or untick every row of the reports-in-group grid. Option 2
            ' reloads that grid, but only while a group row is focused.
            Select Case rgTickRepsInGroup.SelectedIndex
                Case 0 'Tick All
                    Tick(gvRepsInGroup, True, False)

                Case 1 'UnTick All
                    Tick(gvRepsInGroup, False, False)

                Case 2 'Get All
                    If gvReportGroups.FocusedRowHandle >= 0 Then
                        PopReportsInGroup(gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString())


                    End If

                Case Else

            End Select

            rgTickRepsInGroup.SelectedIndex = -1

        End If


    End Sub


#End Region

#Region "Users in Report Group"

    Private Sub btnAssignUsersToGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignUsersToGroup.Click

        ' Assigning needs a focused group, because its ID is written into every new link row.
        If gvReportGroups.FocusedRowHandle >= 0 Then

            Dim i As Integer = 0

            Dim SQL As String = ""
            Dim alreadyAssigned As Boolean = False
            For i = 0 To gvUsers.RowCount - 1
                If gvUsers.GetRowCellValue(i, "Tick") = True Then
                    If Not UserInGroup(gvUsers.GetRowCellValue(i, "ID").ToString(), gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString()) Then
                        ' The values line up with the column list below: a new key from
                        ' GetNewSeed, then the user's s3USER ID, then the focused group's ID.
                        SQL = GetNewSeed(myDad).ToString & "," & gvUsers.GetRowCellValue(i, "ID").ToString & "," & gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString
                        Try
                            InsertData("agREPORTSTOREUSERS", "SYSREPORTSTOREUSERS,iUSERID,SYSREPORTSTOREGROUPS", SQL, myDad)
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "Error assigning user " + gvUsers.GetRowCellValue(i, "Name"), "Error", False, False)
                        End Try
                        ' The row is unticked even when the insert failed. Users that were already
                        ' assigned stay ticked, which the closing message refers to.
                        gvUsers.SetRowCellValue(i, "Tick", False)
                    Else
                        alreadyAssigned = True

                    End If

                End If

            Next

            PopUsersInGroup(gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString())

            If alreadyAssigned Then
                cMsgBoxOK("Ok", "The remaining ticked users were not added to the report group as they have already been assigned.", "Information", False, False)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Returns True when a link row already exists for this user and group. A non-zero key counts
    ''' as membership, and any query error leaves the result False, so the caller goes ahead with
    ''' the insert.
    ''' </summary>
    Private Function UserInGroup(ByVal myUserID As String, ByVal myGroupID As String) As Boolean
        Dim tReturn As Boolean = False

        Dim sSQL As String = ""
        Dim myCmd As New System.Data.OleDb.OleDbCommand

        sSQL = "SELECT SYSREPORTSTOREUSERS FROM agREPORTSTOREUSERS WHERE iUSERID=" & myUserID & " AND SYSREPORTSTOREGROUPS=" & myGroupID

        myCmd.CommandText = sSQL
        myCmd.Connection = myDad.myOleConnection
        Try
            If FixNullInt(myCmd.ExecuteScalar) <> 0 Then
                tReturn = True
            End If
        Catch ex As Exception

        End Try

        Return tReturn

    End Function

    ''' <summary>
    ''' In this grid ID is the link row's SYSREPORTSTOREUSERS, not the user's ID.
    ''' btnDeleteUsersFromGroup deletes by this key.
    ''' </summary>
    Private Sub PopUsersInGroup(ByVal myGroupID As String)

        Try

            Dim i As Integer = 0

            'Make a sql statement
            Dim ssql As String = ""

            'Get Disbursements
            Dim dtClear As New DataTable("Clear")
            gcRepGroupUsers.DataSource = dtClear

            Dim dataCol As New DataColumn("Tick")
            dataCol.DataType = GetType(System.Boolean)
            dataCol.DefaultValue = False

            ssql = ""

            ssql = "SELECT agREPORTSTOREUSERS.SYSREPORTSTOREUSERS AS ID, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS Name, "
            ssql &= "s3STAFFDEPARTMENTS.DEPARTMENT AS Dept "
            ssql &= "FROM s3STAFFDEPARTMENTS RIGHT OUTER JOIN "
            ssql &= "s3STAFF ON s3STAFFDEPARTMENTS.SYSID = s3STAFF.DEPARTMENT RIGHT OUTER JOIN "
            ' The right joins keep every link row of the group even when no matching staff or
            ' department exists. Name and Dept are then empty.
            ssql &= "agREPORTSTOREUSERS ON s3STAFF.USERid = agREPORTSTOREUSERS.iUSERID "
            ssql = ssql & "WHERE SYSREPORTSTOREGROUPS=" & myGroupID
            ssql &= " ORDER BY s3STAFF.FORENAME, s3STAFF.SURNAME"


            Dim oleDA As New System.Data.OleDb.OleDbDataAdapter(ssql, myDad.myOleConnection)
            Dim dspr As New DataTable("ReportGroupUsers")

            dspr.Columns.Add(dataCol)

            oleDA.Fill(dspr)

            gcRepGroupUsers.DataSource = dspr

            gvRepGroupUsers.Columns("ID").Visible = False
            gvRepGroupUsers.Columns("Tick").OptionsColumn.ShowCaption = False
            gvRepGroupUsers.Columns("Tick").Width = 40
            gvRepGroupUsers.Columns("Name").Width = 100
            gvRepGroupUsers.Columns("Dept").Width = 100

            For i = 0 To gvRepGroupUsers.Columns.Count - 1
                If gvRepGroupUsers.Columns(i).Name = "colTick" Then
                    gvRepGroupUsers.Columns(i).OptionsColumn.AllowEdit = True
                Else

                    gvRepGroupUsers.Columns(i).OptionsColumn.AllowEdit = False
                End If
            Next

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Getting Report Group Users List.", "Error", False, False)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' In this grid ID is the link row's SYSREPORTSTOREREPORTS, not the report's s3REPORTSTORE ID.
    ''' </summary>
    Private Sub PopReportsInGroup(ByVal myGroupID As String)

        Try

            Dim i As Integer = 0

            'Make a sql statement
            Dim ssql As String = ""

            'Get Disbursements
            Dim dtClear As New DataTable("Clear")
            gcRepsInGroup.DataSource = dtClear

            Dim dataCol As New DataColumn("Tick")
            dataCol.DataType = GetType(System.Boolean)
            dataCol.DefaultValue = False

            ssql = ""


            ssql = "SELECT agREPORTSTOREREPORTS.SYSREPORTSTOREREPORTS AS ID, s3REPORTSTORE.rNAME AS [Report Name] "
            ' The left join keeps link rows whose report no longer matches an s3REPORTSTORE row,
            ' and shows them with an empty name.
            ssql &= "FROM agREPORTSTOREREPORTS LEFT OUTER JOIN "
            ssql &= "s3REPORTSTORE ON agREPORTSTOREREPORTS.iREPSTOREID = s3REPORTSTORE.SYSID "
            ssql = ssql & "WHERE agREPORTSTOREREPORTS.SYSREPORTSTOREGROUPS=" & myGroupID
            ssql &= " ORDER BY [Report Name]"

            Dim oleDA As New System.Data.OleDb.OleDbDataAdapter(ssql, myDad.myOleConnection)
            Dim dspr As New DataTable("ReportsInGroup")

            dspr.Columns.Add(dataCol)

            oleDA.Fill(dspr)

            gcRepsInGroup.DataSource = dspr

            gvRepsInGroup.Columns("ID").Visible = False
            gvRepsInGroup.Columns("Tick").OptionsColumn.ShowCaption = False
            gvRepsInGroup.Columns("Tick").Width = 40
            gvRepsInGroup.Columns("Report Name").Width = 200


            For i = 0 To gvRepsInGroup.Columns.Count - 1
                If gvRepsInGroup.Columns(i).Name = "colTick" Then
                    gvRepsInGroup.Columns(i).OptionsColumn.AllowEdit = True
                Else

                    gvRepsInGroup.Columns(i).OptionsColumn.AllowEdit = False
                End If
            Next

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Getting Reports in Group List.", "Error", False, False)
        Finally

        End Try

    End Sub

    Private Sub rgTickUsersInGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgTickUsersInGroup.SelectedIndexChanged

        If rgTickUsersInGroup.SelectedIndex >= 0 Then

            Select Case rgTickUsersInGroup.SelectedIndex
                Case 0 'Tick All
                    ' Options 0 and 1 tick or untick every row of the group's users grid. Option 2
                    ' reloads it, but only while a group row is focused.
                    Tick(gvRepGroupUsers, True, False)

                Case 1 'UnTick All
                    Tick(gvRepGroupUsers, False, False)

                Case 2 'Get All
                    If gvReportGroups.FocusedRowHandle >= 0 Then
                        PopUsersInGroup(gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString())

                    End If

                Case Else

            End Select

            rgTickUsersInGroup.SelectedIndex = -1

        End If

    End Sub

    Private Sub btnDeleteUsersFromGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteUsersFromGroup.Click

        If gvReportGroups.FocusedRowHandle >= 0 Then

            'chk results of ouput, if yes then del else do nothing
            If cMsgBox("Yes", "No", "Are you sure you want to remove the ticked users from the report group?", "Please Confirm", False, False) <> 1 Then Exit Sub

            Dim i As Integer = 0
            ' Each ticked row is removed by its link key alone, so only this group membership
            ' goes. The user record and the user's other groups are left alone.
            For i = 0 To gvRepGroupUsers.RowCount - 1

                If gvRepGroupUsers.GetRowCellValue(i, "Tick") = True Then

                    DeleteData("agREPORTSTOREUSERS", "SYSREPORTSTOREUSERS=" & gvRepGroupUsers.GetRowCellValue(i, "ID").ToString, myDad)


                End If

            Next

            ' The ticked rows were deleted by key above, and the grid is now rebuilt for the group
            ' that is still focused.
            PopUsersInGroup(gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString())


        End If
    End Sub
#End Region

#Region "Report Store Reports"

    Private Sub btnAssignRepsToGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignRepsToGroup.Click

        If gvReportGroups.FocusedRowHandle >= 0 Then

            Dim i As Integer = 0
            Dim SQL As String = ""
            Dim alreadyAssigned As Boolean = False
            For i = 0 To gvReports.RowCount - 1
                ' A ticked report is skipped when it is flagged as a system report or is already
                ' linked to the group. Both cases leave the row ticked and set alreadyAssigned.
                If gvReports.GetRowCellValue(i, "Tick") = True Then

                    If gvReports.GetRowCellValue(i, "System Report") = False Then

                        If Not ReportInGroup(gvReports.GetRowCellValue(i, "ID").ToString(), gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString()) Then
                            ' The values line up with the column list: a new key from GetNewSeed,
                            ' then the report's ID, then the focused group's ID.
                            SQL = GetNewSeed(myDad).ToString & "," & gvReports.GetRowCellValue(i, "ID").ToString & "," & gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString
                            Try
                                InsertData("agREPORTSTOREREPORTS", "SYSREPORTSTOREREPORTS,iREPSTOREID,SYSREPORTSTOREGROUPS", SQL, myDad)
                            Catch ex As Exception
                                cMsgBoxOK("Ok", "Error assigning report " + gvReports.GetRowCellValue(i, "Report Name"), "Error", False, False)
                            End Try
                            ' The tick is cleared whether or not the insert succeeded, so only
                            ' skipped reports stay ticked.
                            gvReports.SetRowCellValue(i, "Tick", False)
                        Else
                            alreadyAssigned = True

                        End If

                    Else
                        alreadyAssigned = True

                    End If
                End If
            Next

            ' Here the message is shown before the group's reports grid is refreshed, unlike the
            ' users version, which refreshes first.
            If alreadyAssigned Then
                cMsgBoxOK("Ok", "The remaining ticked reports were not added as they are already assigned to the group or they are classified as 'System Reports'.", "Information", False, False)
            End If

            PopReportsInGroup(gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString())


        End If
    End Sub

    ''' <summary>
    ''' Works like UserInGroup, but against agREPORTSTOREREPORTS. A non-zero key means the report is
    ''' already in the group, and a query error gives False.
    ''' </summary>
    Private Function ReportInGroup(ByVal myRepID As String, ByVal myGroupID As String) As Boolean
        Dim tReturn As Boolean = False

        Dim sSQL As String = ""
        Dim myCmd As New System.Data.OleDb.OleDbCommand

        sSQL = "SELECT SYSREPORTSTOREREPORTS FROM agREPORTSTOREREPORTS WHERE iREPSTOREID=" & myRepID & " AND SYSREPORTSTOREGROUPS=" & myGroupID

        myCmd.CommandText = sSQL
        myCmd.Connection = myDad.myOleConnection
        Try
            If FixNullInt(myCmd.ExecuteScalar) <> 0 Then
                tReturn = True
            End If
        Catch ex As Exception

        End Try

        Return tReturn
    End Function

#End Region

End Class
