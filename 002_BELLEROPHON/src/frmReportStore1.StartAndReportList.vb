' Maintains a database-backed store of report files, held in s3REPORTSTORE, together with the
' report groups that organise them. GetReports loads every report into gvReports, adding an
' unbound-looking Tick column that the export, delete and tick-option handlers read row by row.
' Rename, import, replace and the System Report cell edit each act on the focused or edited row's
' hidden ID, and most of them reload the grid afterwards so it matches the table. Group creation
' and renaming go through ReportGroupExists, so two groups never share a name through this form.
' FormStart resets the option radio groups and fills every list, and Load attaches hover help to
' each nested control.
Imports System.io.directory
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmReportStore1
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Custom Help "

    ''' <summary>
    ''' Hover handler shared by every control: the late-bound sender.text read fails for controls
    ''' without a Text property, and both that failure and an empty caption fall back to "Help" as
    ''' the topic passed to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sName As String

        Try
            sName = sender.text
        Catch ex As Exception
            sName = "Help"

        End Try
        If sName = "" Then sName = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, sName, Nothing)

    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, recursing into children before wiring the parent, so
    ''' every nested control, not just top-level ones, raises DoHelp on MouseHover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim aCont As Control

        ' Any control whose handler cannot be attached is skipped silently so the walk continues.
        For Each aCont In ParentCont.Controls
            If aCont.Controls.Count > 0 Then ItterateControls(aCont)
            Try
                AddHandler aCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next

    End Sub

#End Region

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Each clean-up step has its own Try so a failure clearing mymum.bReports still lets
    ''' DelUserScreen run for this screen's Tag.
    ''' </summary>
    Private Sub frmReportStore1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bReports = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Opens on the report options tab and clears each radio group's selection so no tick action is
    ''' shown as chosen.
    ''' </summary>
    Public Sub FormStart()
        xtcReports.SelectedTabPage = xtpRepOpts

        'Get the report store data
        rgTickOpts.SelectedIndex = -1
        rgGroupTick.SelectedIndex = -1
        rgTickUsers.SelectedIndex = -1
        rgTickUsersInGroup.SelectedIndex = -1
        rgTickRepsInGroup.SelectedIndex = -1

        ' PopUsers runs before PopDepts, so the user list is filtered by whatever text cboxDept
        ' holds at that moment, not by a freshly loaded department list.
        GetReports()
        'Get the report groups
        PopReportGroups()

        'Populate the users
        PopUsers(CheckString(cboxDept.Text))

        'Populate the cboxDept combo box
        PopDepts()

    End Sub
    Private Sub PopColours()

    End Sub

    ''' <summary>
    ''' Rebuilds the report grid from s3REPORTSTORE ordered by name, discarding any ticks made
    ''' before the call.
    ''' </summary>
    Private Sub GetReports()
        Try
            Dim da As System.Data.OleDb.OleDbDataAdapter
            Dim a As Integer = 0
            Dim dt As System.Data.DataTable
            Dim dc As DataColumn
            Dim sQry As String = ""

            'Clear the datasource 
            Dim dtClear As New DataTable("Clear")
            ' Binding an empty table first drops the previous columns and rows, so the column
            ' settings below are applied to a fresh layout.
            gcReports.DataSource = dtClear
            'need to create tick column
            'Setup tickbox check column
            dc = New System.Data.DataColumn
            dc.DataType = System.Type.GetType("System.Boolean")
            dc.ColumnName = "Tick"
            dc.DefaultValue = False
            sQry = ""
            sQry = "SELECT SYSID AS ID,rNAME AS [Report Name],rSYSTEM AS [System Report],iRUNCOUNT AS [Run Count],dLASTRUNDATE AS [Last Run Date] FROM s3REPORTSTORE ORDER BY rNAME"

            da = New System.Data.OleDb.OleDbDataAdapter(sQry, myDad.myOleConnection)
            dt = New DataTable("Reports")
            dt.Columns.Add(dc)
            ' Fill appends the query's aliased columns after Tick, so later code must use the
            ' aliases such as "Report Name" and "ID", not the database field names.
            da.Fill(dt)
            gcReports.DataSource = dt
            'These columns cannot be changed
            gvReports.Columns.Item("ID").Visible = False

            gvReports.Columns.Item("Tick").OptionsColumn.ShowCaption = False
            gvReports.Columns.Item("Tick").Width = 40
            gvReports.Columns.Item("Report Name").Width = 200
            gvReports.Columns.Item("System Report").Width = 100
            gvReports.Columns.Item("Run Count").Width = 80
            gvReports.Columns.Item("Last Run Date").Width = 100
            gvReports.Columns.Item("Last Run Date").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            ' Shows last run times as day/month/year and 24-hour time, e.g. 05/03/2021 14:07.
            gvReports.Columns.Item("Last Run Date").DisplayFormat.FormatString = "dd/MM/yyyy HH:mm"
            'Make sure only the tick and system report columns can be edited
            For a = 0 To gvReports.Columns.Count - 1
                ' Matches on the grid column's Name rather than its caption; only these two
                ' columns become editable, so the ID, name, run count and date cannot be typed
                ' over in the grid.
                If gvReports.Columns.Item(a).Name = "colTick" Or gvReports.Columns.Item(a).Name = "colSystemReport" Then
                    gvReports.Columns.Item(a).OptionsColumn.AllowEdit = True
                Else
                    gvReports.Columns.Item(a).OptionsColumn.AllowEdit = False
                End If
            Next

        Catch ex As Exception
            ' Any failure, from the query or from a missing column name above, ends in this single
            ' message, and the grid may be left empty.
            cMsgBoxOK("Ok", "Error Getting Report List.", "Error", False, False)
        End Try

    End Sub

    Private Sub rgTickOpts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgTickOpts.SelectedIndexChanged
        If rgTickOpts.SelectedIndex >= 0 Then
            ' Options are 0 tick all, 1 untick all, 2 invert, 3 reload from the database.
            Select Case rgTickOpts.SelectedIndex
                Case 0 'Tick All
                    Tick(gvReports, True, False)
                Case 1 'Un tick all
                    Tick(gvReports, False, False)
                Case 2 'invert ticks
                    Tick(gvReports, False, True)
                Case 3 'Refresh
                    GetReports()
            End Select
            ' Resetting to -1 lets the same option be picked again; the change event this raises
            ' is ignored by the check above.
            rgTickOpts.SelectedIndex = -1
        End If

    End Sub
    ''' <summary>
    ''' Sets the Tick cell of every row in the view to bTickVal, or, when bInvert is set, to the
    ''' negation of each row's current value, e.g. ticks True, False, True become False, True,
    ''' False.
    ''' </summary>
    Private Sub Tick(ByVal myGV As GridView, ByVal bTickVal As Boolean, ByVal bInvert As Boolean)
        Dim a As Integer = 0

        For a = 0 To myGV.RowCount - 1
            If (bInvert) Then
                ' Recomputed per row because bTickVal is reused as the working value once
                ' inversion starts.
                bTickVal = Not myGV.GetRowCellValue(a, "Tick")
            End If
            myGV.SetRowCellValue(a, "Tick", bTickVal)
        Next
    End Sub

    ''' <summary>
    ''' Writes each ticked report's stored file into the chosen folder as "&lt;cleaned name&gt;.rpt"
    ''' and unticks the row once it is written.
    ''' </summary>
    Private Sub btnExportReps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportReps.Click
        Dim fb As New FolderBrowserDialog
        Dim myPath As String = ""
        Dim mySave As String = ""

        fb.Description = "Please Select a Folder to Export To"
        If fb.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Dim a As Integer = 0
            'Make sure that the progress bars visible
            pbProg.Visible = True
            ' The bar's maximum is the ticked count, so one step per exported row fills it
            ' exactly.
            pbProg.Properties.Maximum = GetTickCount()
            pbProg.Properties.Minimum = 0
            pbProg.Position = pbProg.Properties.Minimum
            pbProg.Properties.Step = 1
            Cursor.Current = Cursors.WaitCursor
            'First of all...loop round the grid to look for the TICKS
            For a = 0 To gvReports.RowCount - 1
                ' Loops by row position, so only rows currently in the view are exported.
                If gvReports.GetRowCellValue(a, "Tick") = True Then
                    'get the id and path to save to and
                    mySave = StripFileName(gvReports.GetRowCellValue(a, "Report Name"))
                    ' E.g. folder C:\Out and name "Sales: Q1/Q2" give C:\Out\Sales Q1Q2.rpt.
                    myPath = fb.SelectedPath & "\" & mySave & ".rpt"

                    ' The row's ID becomes the SYSID filter for GetFileFromDB, which reads rREPORT
                    ' into myPath.
                    GetFileFromDB("rREPORT", "s3REPORTSTORE", "SYSID=" & gvReports.GetRowCellValue(a, "ID").ToString, myPath, myDad)
                    'Un-tick the row
                    gvReports.SetRowCellValue(a, "Tick", False)
                    'doing this row...so up the progress bar by 1
                    pbProg.PerformStep()
                    ' Forces a repaint so the bar visibly moves while the loop keeps the UI thread
                    ' busy.
                    pbProg.Update()
                End If
            Next
            pbProg.Visible = False
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Removes the characters Windows rejects in file names, including the double quote held in
    ''' strVar, leaving spaces and other text untouched; a name made only of such characters becomes
    ''' empty.
    ''' </summary>
    Private Function StripFileName(ByVal sFileName As String) As String
        Dim strVar As String
        StripFileName = ""

        'These are the invalid characters: 

        strVar = Chr(34)

        StripFileName = sFileName.Replace("/", "")
        StripFileName = StripFileName.Replace("\", "")
        StripFileName = StripFileName.Replace("?", "")
        StripFileName = StripFileName.Replace("*", "")
        StripFileName = StripFileName.Replace(":", "")
        StripFileName = StripFileName.Replace(strVar, "")
        StripFileName = StripFileName.Replace("|", "")
        StripFileName = StripFileName.Replace("<", "")
        StripFileName = StripFileName.Replace(">", "")

    End Function
    ''' <summary>
    ''' Counts rows whose Tick cell is True; it sizes the export progress bar and guards the delete
    ''' button.
    ''' </summary>
    Private Function GetTickCount() As Integer
        Dim a As Integer = 0
        Dim b As Integer = 0
        For a = 0 To gvReports.RowCount - 1
            If gvReports.GetRowCellValue(a, "Tick") = True Then
                b += 1
            End If
        Next
        GetTickCount = b
    End Function
    ''' <summary>
    ''' Saves the rename box text as the focused report's name, sending the name as a parameter and
    ''' the ID as part of the SQL text.
    ''' </summary>
    Private Sub btnRenameRep_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btnRenameRep.ButtonClick
        If gvReports.FocusedRowHandle >= 0 Then
            If Trim(btnRenameRep.text) <> "" Then
                Try
                    Dim a As Integer = gvReports.FocusedRowHandle
                    Dim cmd As New System.Data.OleDb.OleDbCommand
                    Dim sQry As String = "UPDATE s3REPORTSTORE SET rNAME=?" & _
                                " WHERE SYSID=" & gvReports.GetRowCellValue(gvReports.FocusedRowHandle, "ID").ToString
                    cmd.CommandText = sQry
                    cmd.Connection = myDad.myOleConnection
                    cmd.Parameters.AddWithValue("@rNAME", btnRenameRep.Text)
                    cmd.ExecuteScalar()
                    ' Reloading re-sorts by rNAME, so the refocus below restores the row position,
                    ' which may now show a different report; the inner Try ignores a position that
                    ' no longer exists.
                    GetReports()
                    Try
                        gvReports.FocusedRowHandle = a
                    Catch ex As Exception

                    End Try
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error Renaming the Report.", "Error", False, False)
                End Try
            Else
                ' A blank or whitespace-only name is refused before any database call.
                cMsgBoxOK("Ok", "You must Enter a Report Name.", "Error", False, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs on CellValueChanging, so the database is written while the box is being toggled, before
    ''' the grid commits the value.
    ''' </summary>
    Private Sub gvReports_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gvReports.CellValueChanging
        If e.Column.Name = "colSystemReport" Then
            'Need to update the REPORT STORE
            Try
                ' Stores the new value's text in quotes, e.g. 'True' or 'False', matching the
                ' 'False' literal that new imports write.
                UpdateData("s3REPORTSTORE", "rSYSTEM", "'" & e.Value.ToString & "'", _
                    "SYSID=" & gvReports.GetRowCellValue(e.RowHandle, "ID").ToString, myDad)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error setting system report value.", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused report's name into the rename box, so editing starts from the current
    ''' name; negative handles, meaning no data row, are skipped.
    ''' </summary>
    Private Sub gvReports_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvReports.FocusedRowChanged
        If e.FocusedRowHandle >= 0 Then
            btnRenameRep.Text = gvReports.GetRowCellValue(e.FocusedRowHandle, "Report Name")
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the focused report's stored file with a chosen .rpt; name, flags and counts stay
    ''' as they are, so no reload is needed.
    ''' </summary>
    Private Sub btnImportReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportReplace.Click
        If gvReports.FocusedRowHandle >= 0 Then
            'cause we are replacing an existing entry, no need to add db row
            Dim fb As New OpenFileDialog
            fb.Filter = "Report Files|*.rpt"
            fb.Title = "Please Select a Report to Import and Replace"
            If fb.ShowDialog() <> Windows.Forms.DialogResult.Cancel Or fb.FileName <> "" Then
                ' Only a return of 1 from the Yes/No prompt goes ahead.
                If cMsgBox("Yes", "No", "Are you Sure you want to Replace the Selected Report?", "Please Confirm", False, False) = 1 Then
                    PutFileIntoDB("rREPORT", "s3REPORTSTORE", "SYSID=" & gvReports.GetRowCellValue(gvReports.FocusedRowHandle, "ID").ToString, fb.FileName, myDad)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes every ticked report and its rows in both group-link tables, after one confirmation
    ''' for the whole batch.
    ''' </summary>
    Private Sub btnDeleteReps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteReps.Click
        'delete ticked reports
        If GetTickCount() <> 0 Then

            If cMsgBox("Yes", "No", "This will also remove any reports assigned to report groups. Are you sure you want to permanently delete the ticked reports?", "Please Confirm", False, False) = 1 Then
                'First things..delete from the report rows
                Dim a As Integer = 0
                Dim cmd As New System.Data.OleDb.OleDbCommand
                Dim sQry As String = ""
                ' The grid is not reloaded until after the loop, so row positions stay stable
                ' while deleted rows are still being read.
                For a = 0 To gvReports.RowCount - 1
                    If gvReports.GetRowCellValue(a, "Tick") = True Then
                        sQry = "DELETE FROM s3REPORTSTORE WHERE SYSID=" & gvReports.GetRowCellValue(a, "ID").ToString
                        cmd.CommandText = sQry
                        cmd.Connection = myDad.myOleConnection
                        Try
                            ' If the main delete fails, the link-table deletes for that row are
                            ' skipped, its name is reported, and the loop moves to the next ticked
                            ' row.
                            cmd.ExecuteScalar()
                            'Need to make sure that we delete any rows that are attached to other tables
                            DeleteData("agREPORTSTOREREPORTS", "iREPSTOREID=" & gvReports.GetRowCellValue(a, "ID").ToString, myDad)
                            DeleteData("agREPORTSTOREUSERREPS", "iREPSTOREID=" & gvReports.GetRowCellValue(a, "ID").ToString, myDad)
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "Error deleting report '" + gvReports.GetRowCellValue(a, "Report Name") + "'", "Error", False, False)
                        End Try
                    End If
                Next
                'Need to get the reports again so that we can erase the deleted row from the grid control
                GetReports()
            End If
        Else
            cMsgBoxOK("Ok", "Please tick a report to delete.", "Information", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Adds a new report row with a fresh seed ID and then stores the chosen file's contents in
    ''' that row.
    ''' </summary>
    Private Sub btnImportNewRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportNewRep.Click
        Try
            Dim fb As New OpenFileDialog
            fb.Filter = "Report Files|*.rpt"
            fb.Title = "Please Select a New Report to Import"
            If fb.ShowDialog() <> Windows.Forms.DialogResult.Cancel Or fb.FileName <> "" Then
                ' The same seed is used for the insert and for the PutFileIntoDB filter, tying the
                ' file to the new row.
                Dim sEnt As String = GetNewSeed(myDad).ToString
                Dim cmd As New System.Data.OleDb.OleDbCommand
                Dim sQry As String = ""
                Dim i As Int16 = 0

                'You have to remove the extension
                i = Len(fb.SafeFileName) - 4

                ' New reports start as non-system with a run count of 0 and no last run date.
                sQry = "INSERT INTO s3REPORTSTORE (SYSID,rNAME,rSYSTEM,iRUNCOUNT) VALUES (" & sEnt & ",?,'False',0)"
                cmd.CommandText = sQry
                cmd.Connection = myDad.myOleConnection
                cmd.Parameters.AddWithValue("@rNAME", fb.SafeFileName.Remove(i, 4))
                cmd.ExecuteScalar()
                PutFileIntoDB("rREPORT", "s3REPORTSTORE", "SYSID=" & sEnt, fb.FileName, myDad)
                'Get the new reports
                GetReports()
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Adding the New Report.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Options are 0 tick all, 1 untick all, 2 reload groups; there is no invert for groups, and
    ''' resetting to -1 lets an option be picked again.
    ''' </summary>
    Private Sub rgGroupTick_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgGroupTick.SelectedIndexChanged
        If rgGroupTick.SelectedIndex >= 0 Then
            Select Case rgGroupTick.SelectedIndex
                Case 0 'Tick All
                    Tick(gvReportGroups, True, False)
                Case 1 'Untick All
                    Tick(gvReportGroups, False, False)
                Case 2 'Refresh
                    PopReportGroups()
            End Select
            rgGroupTick.SelectedIndex = -1
        End If

    End Sub

    Private Sub btnCreateGroup_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btnCreateGroup.ButtonClick
        CreateGroup()
    End Sub
    ''' <summary>
    ''' A blank or whitespace-only name is ignored without a message; otherwise the name is checked
    ''' against existing groups before insertion.
    ''' </summary>
    Private Sub CreateGroup()
        Dim myGroup As String

        If Trim(btnCreateGroup.text) <> "" Then
            'Need to check if group exists already
            myGroup = btnCreateGroup.Text
            If Not ReportGroupExists(myGroup) Then
                Dim mySeed As Long
                Try
                    'if I get here....new group required
                    'get the next seed
                    mySeed = GetNewSeed(myDad)
                    Dim cmd As New System.Data.OleDb.OleDbCommand
                    cmd.CommandText = "INSERT INTO agREPORTSTOREGROUPS (SYSREPORTSTOREGROUPS,vGROUPNAME) VALUES (" & mySeed.ToString & ",?)"
                    cmd.Connection = myDad.myOleConnection
                    cmd.Parameters.AddWithValue("@vGROUPNAME", myGroup)
                    ' ExecuteNonQuery is used because the insert returns no rows.
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error adding the new report group.", "Error", False, False)
                End Try
                'Refresh groups
                PopReportGroups()
                'clear the txtbox
                btnCreateGroup.Text = ""
            Else
                cMsgBoxOK("Ok", "The report group you are trying to add already exists. Please amend and try again.", "Information", False, False)
            End If
        End If
    End Sub
    Private Sub btnCreateGroup_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateGroup.EditValueChanged
    End Sub
    ''' <summary>
    ''' Reports a group name as taken when the first matching ID, passed through FixNullInt, is
    ''' non-zero; a query error leaves the result False.
    ''' </summary>
    Private Function ReportGroupExists(ByVal myGroup As String) As Boolean
        ReportGroupExists = False
        Dim cmd As New System.Data.OleDb.OleDbCommand
        Dim sQry As String = ""
        sQry = "SELECT SYSREPORTSTOREGROUPS FROM agREPORTSTOREGROUPS WHERE vGROUPNAME=?"
        cmd.CommandText = sQry
        cmd.Connection = myDad.myOleConnection
        cmd.Parameters.AddWithValue("@vGROUPNAME", myGroup)
        Try
            'If it does exist
            If FixNullInt(cmd.ExecuteScalar) <> 0 Then ReportGroupExists = True
        Catch ex As Exception

        End Try
    End Function

    Private Sub btnRenameGroup_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btnRenameGroup.ButtonClick
        RenameGroup()
    End Sub
    ''' <summary>
    ''' Renames the focused group, reading its key from the "ID" column that PopReportGroups must
    ''' supply.
    ''' </summary>
    Private Sub RenameGroup()
        If gvReportGroups.FocusedRowHandle >= 0 Then
            If Trim(btnRenameGroup.text) <> "" Then
                Dim myGroup As String
                'Need to check if group exists already
                myGroup = btnRenameGroup.Text
                ' Because this checks every group, renaming a group to its own current name is
                ' rejected as a duplicate.
                If Not ReportGroupExists(myGroup) Then
                    Try
                        Dim cmd As New System.Data.OleDb.OleDbCommand
                        cmd.CommandText = "UPDATE agREPORTSTOREGROUPS SET vGROUPNAME=? WHERE SYSREPORTSTOREGROUPS=" & _
                             gvReportGroups.GetRowCellValue(gvReportGroups.FocusedRowHandle, "ID").ToString
                        cmd.Connection = myDad.myOleConnection
                        cmd.Parameters.AddWithValue("@vGROUPNAME", myGroup)
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error renaming the report group.", "Error", False, False)
                    End Try

                    ' Reloaded even if the update fails, so the grid shows what the table actually
                    ' holds.
                    PopReportGroups()
                Else
                    cMsgBoxOK("Ok", "The report group you are trying to rename to already exists. Please amend and try again.", "Information", False, False)
                End If
            End If
        End If
    End Sub
    Private Sub btnRenameGroup_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRenameGroup.EditValueChanged
    End Sub


End Class
