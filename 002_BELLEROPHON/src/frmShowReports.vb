' Lists the reports open to the current user in two grids, a personal list and the reports reached
' through the user's groups, and opens a chosen report in a Crystal Reports viewer on a new tab.
' The owner must set myDad and mymum and then call FormStart. FormStart embeds a frmReports
' instance in the first tab page, resets the tick option groups and the date pickers, and fills
' both grids through the OleDb connection held by myDad. Ticked group rows can be copied into
' agREPORTSTOREUSERREPS and ticked personal rows deleted from it, and each change reloads the
' personal grid. Running a report records the run in s3REPORTSTORE and can pass the picker dates
' and a type text as report parameters. On disposal the form clears mymum.bShowReps and removes
' its user-screen record, keyed by its Tag.
Imports System.Data.OleDb
Public Class frmShowReports
    ''' <summary>
    ''' myDad supplies the connection and UserId used by every query and is passed to each data
    ''' helper. mymum is only used to clear its bShowReps flag on disposal. Both are handed on to
    ''' the embedded frmReports, so they must be set before FormStart.
    ''' </summary>
    Public myDad As frmBellerophon
    Public mymum As frmBellerophon

    ''' <summary>
    ''' Uses the sender's Text as the help caption. The late-bound Text read throws for a sender
    ''' without one, and that case and an empty Text both fall back to "Help". The form name and the
    ''' control name pick the help topic.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strCtlText As String
        Try
            strCtlText = CStr(sender.text)
        Catch ex As Exception
            strCtlText = "Help"
        End Try

        If strCtlText = "" Then strCtlText = "Help"

        ShowHelp(Me.Name, sender.Name, myDad, strCtlText, Nothing)
    End Sub
    ''' <summary>
    ''' Depth-first walk that attaches one shared DoHelp delegate to the MouseHover of every nested
    ''' control, children before their container. Calling it a second time would add the handler
    ''' again, so help would fire twice per hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ctrl As Control ' for iterating through controls collection
        Dim myMouseHover As EventHandler = New System.EventHandler(AddressOf DoHelp)

        For Each ctrl In ParentCont.Controls
            If ctrl.Controls.Count > 0 Then
                ItterateControls(ctrl) 'recursive call to iterate the control structure
            End If
            Try
                AddHandler ctrl.MouseHover, myMouseHover
            Catch ex As Exception
                'if attaching the handler fails nothing happens for that control
            End Try
        Next 'ctrl
    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ItterateControls(Me) 'performs recursive call to propagate the attaching of our help handler to all ctrls

    End Sub

    Private Sub frmShowReports_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Each cleanup step has its own empty Try, so an unset mymum or a non-numeric Tag does not
        ' stop the other step.
        Try : mymum.bShowReps = False : Catch ex As Exception : End Try
        Try : DelUserScreen(CLng(Me.Tag), myDad, 0) : Catch ex As Exception : End Try
    End Sub

    Public Sub FormStart()

        ' The embedded form loads first. The option groups go to -1 so nothing shows as chosen,
        ' and their handlers ignore -1. Both dates start at now, and the grids are filled last.
        LoadOldForm()
        rgMyTick.SelectedIndex = -1
        rgGroupTick.SelectedIndex = -1
        dtpFrom.DateTime = Now
        dtpTo.DateTime = Now
        PopMyReports()
        PopGroupReports()

    End Sub
    Private Sub LoadOldForm()
        Dim FormLoadOpen As New frmReports

        ' A Form can be placed inside another control only when TopLevel is False. frmStart runs
        ' after it is parented and given the same myDad and mymum.
        FormLoadOpen.TopLevel = False
        FormLoadOpen.Dock = DockStyle.Fill
        FormLoadOpen.Visible = True

        FormLoadOpen.myDad = myDad
        FormLoadOpen.mymum = mymum
        XtraTabPage1.Controls.Add(FormLoadOpen)
        FormLoadOpen.frmStart()
    End Sub
    Private Sub PopMyReports()
        Dim mySQL As String
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim dcCurr As DataColumn
        Dim i As Integer = 0

        Try
            ' Binding an empty table first clears the grid, so after a failed query the grid is
            ' left empty instead of showing stale rows.
            dt = New DataTable("Clear")
            gcMyReports.DataSource = dt

            ' The Tick column is added before Fill, so it comes first and every filled row starts
            ' False. Fill then adds ID and Report Name from the query.
            dcCurr = New DataColumn("Tick")
            dcCurr.DataType = GetType(Boolean)
            dcCurr.DefaultValue = False

            'My Reports
            mySQL = ""
            mySQL = "SELECT agREPORTSTOREUSERREPS.SYSREPORTSTOREUSERREPS AS ID, s3REPORTSTORE.rNAME AS [Report Name] "
            mySQL &= "FROM s3REPORTSTORE INNER JOIN "
            ' The RIGHT OUTER JOIN keeps every agREPORTSTOREUSERREPS row for the user, even when
            ' its report or store entry is missing, in which case Report Name is null.
            mySQL &= "agREPORTSTOREREPORTS ON s3REPORTSTORE.SYSID = agREPORTSTOREREPORTS.iREPSTOREID RIGHT OUTER JOIN "
            mySQL &= "agREPORTSTOREUSERREPS ON agREPORTSTOREREPORTS.SYSREPORTSTOREREPORTS = agREPORTSTOREUSERREPS.SYSREPORTSTOREREPORTS "
            mySQL &= "WHERE (agREPORTSTOREUSERREPS.iUSERID = ?) "
            mySQL &= "ORDER BY [Report Name]"
            da = New OleDbDataAdapter(mySQL, myDad.myOleConnection)
            ' OleDb binds ? placeholders by position, so only the order of added parameters
            ' matters, not their names.
            da.SelectCommand.Parameters.AddWithValue("?", myDad.UserId)

            dt = New DataTable("MyReports")
            dt.Columns.Add(dcCurr)
            da.Fill(dt)
            gcMyReports.DataSource = dt

            ' ID is hidden but stays in the table because the remove button deletes by it.
            gvMyReports.Columns("ID").Visible = False
            gvMyReports.Columns("Tick").OptionsColumn.ShowCaption = False
            gvMyReports.Columns("Tick").Width = 40
            gvMyReports.Columns("Report Name").Width = 500


            ' Leaves editable only the column whose Name is colTick, and makes every other column
            ' read-only.
            For i = 0 To gvMyReports.Columns.Count - 1
                If gvMyReports.Columns(i).Name = "colTick" Then
                    gvMyReports.Columns(i).OptionsColumn.AllowEdit = True
                Else
                    gvMyReports.Columns(i).OptionsColumn.AllowEdit = False
                End If
            Next

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Getting My Reports List.", "Error", False, False)
            Exit Sub
        End Try

    End Sub
    Private Sub PopGroupReports()
        Dim mySQL As String
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim dcCurr As DataColumn
        Dim i As Integer = 0

        Try
            dt = New DataTable("Clear")
            gcGroupReports.DataSource = dt

            dcCurr = New DataColumn("Tick")
            dcCurr.DataType = GetType(Boolean)
            dcCurr.DefaultValue = False

            'Group Reports
            mySQL = ""
            ' The hidden ID, REPSTOREID and REPGROUPID columns carry the keys that
            ' btnAddToMyReps_Click writes into the personal table.
            mySQL = "SELECT agREPORTSTOREREPORTS.SYSREPORTSTOREREPORTS AS ID, s3REPORTSTORE.SYSID AS REPSTOREID, s3REPORTSTORE.rNAME AS [Report Name], "
            mySQL &= "agREPORTSTOREGROUPS.SYSREPORTSTOREGROUPS AS REPGROUPID, agREPORTSTOREGROUPS.vGROUPNAME AS [Report Group] "
            mySQL &= "FROM agREPORTSTOREGROUPS INNER JOIN "
            mySQL &= "agREPORTSTOREREPORTS ON agREPORTSTOREGROUPS.SYSREPORTSTOREGROUPS = agREPORTSTOREREPORTS.SYSREPORTSTOREGROUPS INNER JOIN "
            ' Because of the RIGHT OUTER JOIN on agREPORTSTOREUSERS, a group the user belongs to
            ' that has no reports still gives one row, whose report columns are null.
            mySQL &= "s3REPORTSTORE ON agREPORTSTOREREPORTS.iREPSTOREID = s3REPORTSTORE.SYSID RIGHT OUTER JOIN "
            mySQL &= "agREPORTSTOREUSERS ON agREPORTSTOREGROUPS.SYSREPORTSTOREGROUPS = agREPORTSTOREUSERS.SYSREPORTSTOREGROUPS "
            mySQL &= "WHERE (agREPORTSTOREUSERS.iUSERID = ?) "
            mySQL &= "ORDER BY [Report Name]"
            da = New OleDbDataAdapter(mySQL, myDad.myOleConnection)
            da.SelectCommand.Parameters.AddWithValue("?", myDad.UserId)

            dt = New DataTable("GroupReports")
            dt.Columns.Add(dcCurr)
            da.Fill(dt)
            gcGroupReports.DataSource = dt

            gvGroupReports.Columns("ID").Visible = False
            gvGroupReports.Columns("REPSTOREID").Visible = False
            gvGroupReports.Columns("REPGROUPID").Visible = False

            gvGroupReports.Columns("Tick").OptionsColumn.ShowCaption = False
            gvGroupReports.Columns("Tick").Width = 40
            gvGroupReports.Columns("Report Name").Width = 500
            gvGroupReports.Columns("Report Group").Width = 100

            For i = 0 To gvGroupReports.Columns.Count - 1
                If gvGroupReports.Columns(i).Name = "colTick" Then
                    gvGroupReports.Columns(i).OptionsColumn.AllowEdit = True
                Else
                    gvGroupReports.Columns(i).OptionsColumn.AllowEdit = False
                End If
            Next


        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Getting Group Reports List.", "Error", False, False)
            Exit Sub
        End Try
    End Sub

    Private Sub btnRemoveFromMyReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveFromMyReports.Click

        ' A return of 1 means the first button, Yes, was chosen.
        If cMsgBox("Yes", "No", "Are you sure you want to remove the ticked reports from the my reports list?", "Please Confirm", False, False) = 1 Then

            Dim myCnt As Integer = 0

            myCnt = 0
            ' Rows are deleted in the database one by one by their hidden ID. The grid is reloaded
            ' only after the loop, so row indexes stay valid while looping.
            For myCnt = 0 To Me.gvMyReports.RowCount - 1
                If Me.gvMyReports.GetRowCellValue(myCnt, "Tick") = True Then
                    DeleteData("agREPORTSTOREUSERREPS", "SYSREPORTSTOREUSERREPS=" & Me.gvMyReports.GetRowCellValue(myCnt, "ID").ToString, myDad)
                End If
            Next

            PopMyReports()
        End If

    End Sub
    Private Sub btnAddToMyReps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToMyReps.Click

        Dim sNewSQLValues As String
        Dim myCnt As Integer = 0
        Dim bFoundOne As Boolean = False

        myCnt = 0
        bFoundOne = False
        sNewSQLValues = ""
        ' Each ticked row not already in the user's list is inserted and unticked. Only duplicates
        ' stay ticked, and the closing message calls these "the remaining ticked reports".
        For myCnt = 0 To Me.gvGroupReports.RowCount - 1
            If Me.gvGroupReports.GetRowCellValue(myCnt, "Tick") = True Then
                If MyReportAdded(Me.gvGroupReports.GetRowCellValue(myCnt, "ID").ToString, myDad.UserId.ToString) = False Then
                    ' Values are joined as numeric literals in the column order of the insert.
                    ' Example: seed 100, report link 12, user 5, store 7 and group 3 give
                    ' "100,12,5,7,3".
                    sNewSQLValues = GetNewSeed(myDad).ToString & "," & Me.gvGroupReports.GetRowCellValue(myCnt, "ID").ToString & "," & myDad.UserId.ToString & ","
                    sNewSQLValues &= Me.gvGroupReports.GetRowCellValue(myCnt, "REPSTOREID").ToString & "," & Me.gvGroupReports.GetRowCellValue(myCnt, "REPGROUPID").ToString
                    InsertData("agREPORTSTOREUSERREPS", "SYSREPORTSTOREUSERREPS,SYSREPORTSTOREREPORTS,iUSERID,iREPSTOREID,SYSREPORTSTOREGROUPS", sNewSQLValues, myDad)
                    Me.gvGroupReports.SetRowCellValue(myCnt, "Tick", False)
                Else
                    bFoundOne = True
                End If
            End If
        Next

        PopMyReports()
        If bFoundOne = True Then
            cMsgBoxOK("Ok", "The remaining ticked reports were not added to the my reports list as they have already been added to it.", "Information", False, False)
        End If

    End Sub
    ''' <summary>
    ''' ExecuteScalar gives the key of the first matching row or nothing, and FixNullInt turns that
    ''' into an integer where any non-zero counts as found. A failing query is swallowed and
    ''' reported as not found, so the insert still goes ahead.
    ''' </summary>
    Private Function MyReportAdded(ByVal myRepID As String, ByVal myUserID As String) As Boolean

        Dim bFound As Boolean = False
        Dim mySql As String = ""
        Dim myCmd As New OleDbCommand

        mySql = "SELECT SYSREPORTSTOREUSERREPS FROM agREPORTSTOREUSERREPS WHERE SYSREPORTSTOREREPORTS=? AND iUSERID=?"
        myCmd.CommandText = mySql
        myCmd.Connection = myDad.myOleConnection
        myCmd.Parameters.AddWithValue("?", myRepID)
        myCmd.Parameters.AddWithValue("?", myUserID)
        Try
            If FixNullInt(myCmd.ExecuteScalar) <> 0 Then
                bFound = True
            End If
        Catch ex As Exception
        End Try

        Return bFound

    End Function
    ''' <summary>
    ''' Sets Tick on every row to bTickVal. When bInvert is True, each row instead gets the negation
    ''' of its own current value, which overwrites bTickVal per row.
    ''' </summary>
    Private Sub Tick(ByVal myGV As DevExpress.XtraGrid.Views.Grid.GridView, ByVal bTickVal As Boolean, ByVal bInvert As Boolean)

        Dim myCnt As Integer = 0

        For myCnt = 0 To myGV.RowCount - 1
            If bInvert = True Then bTickVal = CBool(Not myGV.GetRowCellValue(myCnt, "Tick"))
            myGV.SetRowCellValue(myCnt, "Tick", bTickVal)
        Next
    End Sub
    Private Sub rgMyTick_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgMyTick.SelectedIndexChanged
        ' The option group acts as a one-shot action menu: 0 ticks all, 1 unticks all and 2
        ' reloads. Resetting to -1 lets the same option be picked again, and the event that the
        ' reset raises is ignored by this guard.
        If rgMyTick.SelectedIndex >= 0 Then
            Select Case rgMyTick.SelectedIndex
                Case 0
                    Tick(gvMyReports, True, False)
                Case 1
                    Tick(gvMyReports, False, False)
                Case 2
                    PopMyReports()
            End Select
            rgMyTick.SelectedIndex = -1
        End If
    End Sub
    Private Sub rgGroupTick_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgGroupTick.SelectedIndexChanged
        ' Same one-shot menu as rgMyTick, but applied to the group grid.
        If rgGroupTick.SelectedIndex >= 0 Then
            Select Case rgGroupTick.SelectedIndex
                Case 0
                    Tick(gvGroupReports, True, False)
                Case 1
                    Tick(gvGroupReports, False, False)
                Case 2
                    PopGroupReports()
            End Select
            rgGroupTick.SelectedIndex = -1
        End If
    End Sub
    Private Sub btnRunReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunReport.Click

        ' Runs the focused row of whichever list tab is active. A negative handle means no data
        ' row is focused, for example in an empty grid.
        If XtraTabControl1.SelectedTabPage Is xtpMyReps Then
            If gvMyReports.FocusedRowHandle >= 0 Then
                RunReport(Convert.ToString(gvMyReports.GetRowCellValue(gvMyReports.FocusedRowHandle, "Report Name")))
            End If
        End If

        If XtraTabControl1.SelectedTabPage Is xtpGroupReps Then
            If gvGroupReports.FocusedRowHandle >= 0 Then
                RunReport(Convert.ToString(gvGroupReports.GetRowCellValue(gvGroupReports.FocusedRowHandle, "Report Name")))
            End If
        End If

    End Sub
    Private Sub RunReport(ByVal myReportName As String)


        Dim sReportName As String = myReportName
        Dim myReport As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim myReportView As CrystalDecisions.Windows.Forms.CrystalReportViewer
        Dim myNewPage As DevExpress.XtraTab.XtraTabPage
        Dim i As Long
        Dim ex As Exception
        Dim dParam1, dParam2, dParam3 As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim crParam1, crParam2, crParam3 As CrystalDecisions.Shared.ParameterField
        Dim ParamFields As CrystalDecisions.Shared.ParameterFields


        Try
            Try
                ' The run statistics update has its own Try, so failing to record a run never
                ' stops the report from opening. The report is matched by its exact rNAME, and the
                ' name goes through CheckString before it is quoted.
                i = GetID("SYSID", "s3REPORTSTORE", "rNAME='" & CheckString(sReportName) & "'", myDad)
                If i <> 0 Then
                    UpdateData("s3REPORTSTORE", "iRUNCOUNT", "iRUNCOUNT+1", "SYSID=" & i.ToString, myDad)
                    ' The last-run time is written as quoted text in MM/dd/yyyy HH:mm form.
                    UpdateData("s3REPORTSTORE", "dLASTRUNDATE", "'" & Format(Now, "MM/dd/yyyy HH:mm") & "'", "SYSID=" & i.ToString, myDad)
                End If
            Catch ex
            End Try

            myReportView = New CrystalDecisions.Windows.Forms.CrystalReportViewer
            myReportView.DisplayToolbar = True
            myReportView.DisplayGroupTree = False
            myReportView.ShowCloseButton = False
            myReportView.ShowGroupTreeButton = False
            myReportView.ShowRefreshButton = True
            myReportView.ShowExportButton = True
            myReportView.ShowCloseButton = False

            ' When the pickers are in use, @START and @END get the picker dates as MM/dd/yyyy
            ' strings and @TYPE gets the text of cboxCustType. All three are handed to the viewer,
            ' not to the report document.
            If chkbUsePickers.Checked = True Then
                Dim myParamString As String = ""

                crParam1 = New CrystalDecisions.Shared.ParameterField
                crParam2 = New CrystalDecisions.Shared.ParameterField
                crParam3 = New CrystalDecisions.Shared.ParameterField
                ParamFields = New CrystalDecisions.Shared.ParameterFields
                dParam1 = New CrystalDecisions.Shared.ParameterDiscreteValue
                dParam2 = New CrystalDecisions.Shared.ParameterDiscreteValue
                dParam3 = New CrystalDecisions.Shared.ParameterDiscreteValue

                crParam1.Name = "@START"
                myParamString = Format(dtpFrom.DateTime, "MM/dd/yyyy")
                dParam1.Value = myParamString
                crParam1.CurrentValues.Add(dParam1)
                ParamFields.Add(crParam1)

                crParam2.Name = "@END"
                myParamString = Format(dtpTo.DateTime, "MM/dd/yyyy")
                dParam2.Value = myParamString
                crParam2.CurrentValues.Add(dParam2)
                ParamFields.Add(crParam2)

                crParam3.Name = "@TYPE"
                dParam3.Value = cboxCustType.Text
                crParam3.CurrentValues.Add(dParam3)
                ParamFields.Add(crParam3)

                myReportView.ParameterFieldInfo = ParamFields
            End If

            ' GetReport looks the document up by the same name. Refresh is called before the
            ' viewer gets it as its source.
            myReport = GetReport(sReportName, myDad)
            myReport.Refresh()
            myReportView.ReportSource = myReport
            myReportView.Dock = DockStyle.Fill
            myReportView.Zoom(2)
            myReportView.Refresh()
            ' Each run gets its own tab, titled with the report name and selected at once, so
            ' running the same report twice opens two tabs.
            myNewPage = New DevExpress.XtraTab.XtraTabPage
            myNewPage.Text = sReportName
            myNewPage.Controls.Add(myReportView)
            xtcReports.TabPages.Add(myNewPage)
            xtcReports.SelectedTabPage = myNewPage
        Catch exRun As Exception
            cMsgBoxOK("OK", "Error running the report", "Error", False, False)
            Exit Sub
        End Try


    End Sub

    Private Sub xtcReports_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles xtcReports.DoubleClick
        ' Indexes 0 and 1 are the two fixed screens. Only report tabs added by RunReport close on
        ' double-click, and the report each one shows is closed with it.
        If xtcReports.SelectedTabPageIndex > 1 Then
            ' The viewer's source is detached before Close and Dispose, so the viewer no longer
            ' refers to a disposed document. Disposing the page then removes it from the tab
            ' control.
            For Each ctl As Control In xtcReports.SelectedTabPage.Controls
                Dim rv As CrystalDecisions.Windows.Forms.CrystalReportViewer = TryCast(ctl, CrystalDecisions.Windows.Forms.CrystalReportViewer)
                If rv IsNot Nothing AndAlso TypeOf rv.ReportSource Is CrystalDecisions.CrystalReports.Engine.ReportDocument Then
                    Dim rd As CrystalDecisions.CrystalReports.Engine.ReportDocument = DirectCast(rv.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                    rv.ReportSource = Nothing
                    rd.Close()
                    rd.Dispose()
                End If
            Next
            xtcReports.SelectedTabPage.Dispose()
        End If
    End Sub
    Private Sub dtpFrom_DateTimeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.DateTimeChanged
        ' Keeps From no later than To by moving To forward. The write raises dtpTo's handler, but
        ' its condition is then false, so the two handlers do not loop.
        If dtpFrom.DateTime > dtpTo.DateTime Then
            dtpTo.DateTime = dtpFrom.DateTime
        End If
    End Sub

    Private Sub dtpTo_DateTimeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.DateTimeChanged
        ' Mirror of the From handler: moving To before From pulls From back to match.
        If dtpTo.DateTime < dtpFrom.DateTime Then
            dtpFrom.DateTime = dtpTo.DateTime
        End If
    End Sub
    Private Sub gvMyReports_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvMyReports.DoubleClick
        ' A double-click on a row runs it the same way as the run button does on this tab.
        If gvMyReports.FocusedRowHandle >= 0 Then
            RunReport(Convert.ToString(gvMyReports.GetRowCellValue(gvMyReports.FocusedRowHandle, "Report Name")))
        End If
    End Sub
    Private Sub gvGroupReports_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvGroupReports.DoubleClick
        ' Same as the personal grid's double-click, applied to the group grid.
        If gvGroupReports.FocusedRowHandle >= 0 Then
            RunReport(Convert.ToString(gvGroupReports.GetRowCellValue(gvGroupReports.FocusedRowHandle, "Report Name")))
        End If
    End Sub
End Class
