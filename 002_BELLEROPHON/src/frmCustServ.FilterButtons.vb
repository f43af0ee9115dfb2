' Builds the SQL condition that filters help-desk jobs from the ribbon's filter controls, and
' handles the ribbon buttons that apply, clear or adjust those filters and date ranges.
' GetFilterString joins " AND ..." clauses taken from the combo selections, a chosen date column,
' the job-info filters in rpgFilter and DoNotIncludeSQLStr. The filter and clear buttons store
' that result in sFilterString and reload the jobs or scheduler tab. The operator fields
' myGivenOp, myPriorityOp and myStatusOp are switched by caption-toggle buttons and read by
' GetFilterString, so clearFilters resets captions and operators together. The management-tab date
' buttons use blnDateClick so that moving both ends of a range refreshes the tab only once, and
' the last region looks up maintenance type ids and may insert a maintenance record.
Imports System.Data
Imports System.Data.OleDb
Imports Bellerophon.s3GBCode
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraScheduler
Partial Public Class frmCustServ
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Buttons "

    ''' <summary>
    ''' Every clause added here starts with " AND ", so the result can be appended after an existing
    ''' WHERE condition. Clauses are added in a fixed order: given-to, status, priority, requester,
    ''' dates, exclusions and then job-info subqueries.
    ''' </summary>
    Private Function GetFilterString() As String
        Dim sFilter As String = ""
        Dim iA, iB As Integer
        iA = 0
        iB = 0


        'get given to value, if in the list
        If repositoryGivenTo.Items.Contains(comboboxRibbonGivenTo.EditValue) Then
            ' The selected text is looked up in the repository item list, and its index picks the
            ' id from arrStaffTo, so the list and the array must stay in the same order. For
            ' example, the third list entry maps to arrStaffTo(2), giving " AND
            ' agHELPDESKJOBS.iASSIGNEDTO = <that id>" when myGivenOp is "=".
            sFilter &= " AND agHELPDESKJOBS.iASSIGNEDTO " & myGivenOp & " " & arrStaffTo(repositoryGivenTo.Items.IndexOf(comboboxRibbonGivenTo.EditValue)).ToString
        End If


        'get status value
        Dim sStatus As String = ""
        If repositoryStatus.Items.Contains(comboBoxRibbonStatus.EditValue) Then
            ' Status is built in its own variable so the cancelled case below can wrap it before
            ' it joins sFilter.
            sStatus = " AND agHELPDESKJOBS.iSTATUS " & myStatusOp & " " & arrStatus(repositoryStatus.Items.IndexOf(comboBoxRibbonStatus.EditValue)).ToString
        End If


        ' This applies only when "CANCELLED" is one of the status list items. Mid(sStatus, 6)
        ' drops the leading five-character " AND ", so an existing clause can be ORed inside
        ' parentheses. For example, " AND agHELPDESKJOBS.iSTATUS <> 3" becomes " AND
        ' (agHELPDESKJOBS.iSTATUS <> 3 OR agHELPDESKJOBS.iSTATUS=7)" when 7 is the cancelled id.
        If ChkShowCancelled.EditValue = True And repositoryStatus.Items.Contains("CANCELLED") Then
            If sStatus <> "" Then
                sStatus = " AND (" & Mid(sStatus, 6) & " OR agHELPDESKJOBS.iSTATUS=" & arrStatus(repositoryStatus.Items.IndexOf("CANCELLED")).ToString & ")"
            Else
                sStatus = " AND agHELPDESKJOBS.iSTATUS=" & arrStatus(repositoryStatus.Items.IndexOf("CANCELLED")).ToString
            End If
        End If


        sFilter &= sStatus


        'try and get priority value
        If repositoryPriority.Items.Contains(comboBoxRibbonPriority.EditValue) Then
            ' This uses the same index mapping as above, through arrPriority, with myPriorityOp as
            ' the operator.
            sFilter = sFilter & " AND agHELPDESKJOBS.iPRIORITY " & myPriorityOp & " " & arrPriority(repositoryPriority.Items.IndexOf(comboBoxRibbonPriority.EditValue)).ToString
        End If


        ' Both the staff and customer selections test iREQUESTFROM. If both are set, both
        ' equalities are added and joined by AND.
        If repositoryReqStaff.Items.Contains(comboBoxRibbonStaff.EditValue) Then
            sFilter &= " AND agHELPDESKJOBS.iREQUESTFROM=" & arrStaff(repositoryReqStaff.Items.IndexOf(comboBoxRibbonStaff.EditValue)).ToString
        End If

        ' An empty customer selection is skipped even when "" is present in the item list.
        If repositoryReqCust.Items.Contains(comboBoxRibbonCust.EditValue) And comboBoxRibbonCust.EditValue <> "" Then
            sFilter &= " AND agHELPDESKJOBS.iREQUESTFROM=" & arrCust(repositoryReqCust.Items.IndexOf(comboBoxRibbonCust.EditValue)).ToString
        End If


        Dim sTemp As String = ""


        ' The radio group index chooses which date column the from/to bounds apply to. Any other
        ' value leaves sTemp empty, so no date clause is added even when dates are entered.
        Select Case ribRadGroupDates.EditValue
            Case 0
                sTemp = "dCLOSEDATE"
            Case 1
                sTemp = "dDATE"
            Case 2
                sTemp = "dLASTDATE"
            Case Else
                sTemp = ""
        End Select


        ' Only a DateTime EditValue adds a bound, so an empty editor leaves that end open. The
        ' bound is written as a quoted literal in the s3GBCode.cnstDTBINFORMAT format, and both
        ' bounds are inclusive.
        If TypeOf (dateEditFrom.EditValue) Is DateTime Then
            If sTemp <> "" Then
                sFilter &= " AND (agHELPDESKJOBS." & sTemp & ">='" & Format(dateEditFrom.EditValue, s3GBCode.cnstDTBINFORMAT) & "')"
            End If
        End If

        If TypeOf (dateEditTo.EditValue) Is DateTime Then
            If sTemp <> "" Then
                sFilter &= " AND (agHELPDESKJOBS." & sTemp & " <='" & Format(dateEditTo.EditValue, s3GBCode.cnstDTBINFORMAT) & "')"
            End If
        End If


        Dim blCanAddFilter As Boolean = True
        Dim sJobInfoFilter As String = ""
        Dim controlLink As BarEditItemLink
        Dim popupEdit As RepositoryItemPopupContainerEdit
        Dim selectGrid As DevExpress.XtraGrid.GridControl
        Dim oSelectedItems As System.Array
        Dim myGrid As GridView
        Dim rowSel As DataRow
        Dim MyComboBoxItem As RepositoryItemComboBox
        Dim lMaintMain, lmaintsub As Long

        'get any filters from the ribbon bar
        For iA = 0 To rpgFilter.ItemLinks.Count - 1
            If TypeOf rpgFilter.ItemLinks(iA) Is BarEditItemLink Then
                controlLink = CType(rpgFilter.ItemLinks(iA), BarEditItemLink)
                If TypeOf controlLink.Edit Is RepositoryItemPopupContainerEdit Then
                    popupEdit = CType(controlLink.Edit, RepositoryItemPopupContainerEdit)
                    selectGrid = CType(popupEdit.PopupControl.Controls(0), DevExpress.XtraGrid.GridControl)

                    'only one gridview allowed
                    If selectGrid.MainView IsNot Nothing Then
                        myGrid = CType(selectGrid.MainView, GridView)
                        oSelectedItems = myGrid.GetSelectedRows
                        ' Each selected row with a nonzero SYSHELPDESKSUB adds its own IN
                        ' subquery. Because these subqueries are joined by AND, a job must have
                        ' job-info entries of every selected type, not just one of them.
                        For iB = 0 To oSelectedItems.Length - 1
                            rowSel = myGrid.GetDataRow(oSelectedItems(iB))
                            'check if category item has changed, only then try and add to sjobinfofilter
                            If rowSel("SYSHELPDESKSUB") <> 0 Then
                                sJobInfoFilter &= " AND IJOBINFOID IN (SELECT IJOBINFOID FROM agHELPDESKJOBINFO WHERE agHELPDESKJOBINFO.iTYPEID=" & rowSel("SYSHELPDESKSUB").ToString & ")"
                            End If
                        Next
                    End If
                End If

                ' For a plain combo, the link caption gives the main type description and the edit
                ' value gives the sub type description.
                If TypeOf controlLink.Edit Is RepositoryItemComboBox Then
                    MyComboBoxItem = CType(controlLink.Edit, RepositoryItemComboBox)
                    'get maintenance types / subs
                    lMaintMain = GetDataDouble("agHELPDESKMAIN", "SYSHELPDESKMAIN", "sDESC='" & Replace(controlLink.Caption, "'", "''") & "'")
                    lmaintsub = GetDataDouble("agHELPDESKSUB", "SYSHELPDESKSUB", "iMAINID=" + lMaintMain.ToString + " AND sDESC='" + Replace(CStr(controlLink.EditValue), "'", "''") + "'")
                    If lmaintsub <> 0 Then
                        sJobInfoFilter &= " AND IJOBINFOID IN (SELECT IJOBINFOID FROM agHELPDESKJOBINFO WHERE agHELPDESKJOBINFO.iTYPEID=" & lmaintsub.ToString & ")"
                    End If
                End If

            End If
        Next

        'FILTER OUT ANY DO NOT INCLUDE ACCOUNTS
        Call GetDoNotIncludeID()
        ' GetDoNotIncludeID runs just before DoNotIncludeSQLStr is appended, and the job-info
        ' subqueries are appended after it.
        sFilter &= DoNotIncludeSQLStr

        'add filter for extra job info
        If sJobInfoFilter <> "" Then sFilter &= sJobInfoFilter


        Return sFilter
    End Function

    ''' <summary>
    ''' The handler rebuilds sFilterString from the current controls and then reloads the selected
    ''' tab. Only the jobs and scheduler tabs are handled, and each must host its form as
    ''' Controls(0) for the cast to succeed.
    ''' </summary>
    Private Sub bttnFilterJobs_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bttnFilterJobs.ItemClick
        'refresh datasource with user criteria
        If ChkShowCancelled.EditValue = False Then
            Call GetDoNotIncludeID()
        Else
            ' When show-cancelled is on, the exclusion string is set to a single space rather than
            ' rebuilt.
            DoNotIncludeSQLStr = " "
        End If

        sFilterString = GetFilterString()


        Select Case tbMain.SelectedTabPage.Name
            Case "tpJobs"
                Dim ojobsTab As frmCustServJobs = CType(tbMain.SelectedTabPage.Controls(0), frmCustServJobs)
                ojobsTab.frmCustServJobs_Load()
                ojobsTab.gridJobs.RefreshDataSource()

            Case "tpSched"
                Dim oScheduleTab As frmCustServScheduler = CType(tbMain.SelectedTabPage.Controls(0), frmCustServScheduler)
                oScheduleTab.LoadForm()
                oScheduleTab.gridJobs.RefreshDataSource()


        End Select
    End Sub

    ''' <summary>
    ''' clearFilters leaves the given-to, priority, requester and date selections as they are, so
    ''' the filter is rebuilt afterwards and any of those still set continue to apply.
    ''' </summary>
    Private Sub bttnClearFilters_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bttnClearFilters.ItemClick
        Cursor.Current = Cursors.WaitCursor

        'clear filters

        clearFilters()

        'try and filter jobs if any other items are set
        sFilterString = GetFilterString()

        Select Case tbMain.SelectedTabPage.Name
            Case "tpJobs"
                Dim ojobsTab As frmCustServJobs = CType(tbMain.SelectedTabPage.Controls(0), frmCustServJobs)
                ' The jobs tab's number and legacy searches are emptied before its reload, so the
                ' reload is not narrowed by an earlier search.
                ojobsTab.sLegacySearch = ""
                ojobsTab.sJobNo = ""
                ojobsTab.frmCustServJobs_Load()
            Case "tpSched"
                Dim oScheduleTab As frmCustServScheduler = CType(tbMain.SelectedTabPage.Controls(0), frmCustServScheduler)
                oScheduleTab.LoadForm()
                oScheduleTab.gridJobs.RefreshDataSource()
        End Select
        Cursor.Current = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' This resets the search boxes and the jobs page search strings, clears every job-info filter
    ''' in rpgFilter, and restores the default filter. The default is show-cancelled off and status
    ''' "COMPLETED" with "&lt;&gt;", which hides completed jobs.
    ''' </summary>
    Sub clearFilters()
        'sets all filter options to blank, and grabs new data
        comboboxTypeItem.EditValue = Nothing
        txtFindJobNo.EditValue = Nothing
        bttnInfoSearch.EditValue = Nothing
        legacysearch.EditValue = Nothing
        frmJobsPage.sJobNo = ""
        frmJobsPage.sInfoSearch = ""
        frmJobsPage.sLegacySearch = ""


        '22-7-14. job info filters - clear any selected filters
        Dim controlLink As BarEditItemLink
        Dim popupEdit As RepositoryItemPopupContainerEdit
        Dim selectGrid As DevExpress.XtraGrid.GridControl
        Dim myGrid As GridView
        ' This mirrors the link walk in GetFilterString: popup grids lose their selection, and
        ' combo and date edits are set to "".
        For iAloop = 0 To rpgFilter.ItemLinks.Count - 1
            If TypeOf rpgFilter.ItemLinks(iAloop) Is BarEditItemLink Then
                controlLink = CType(rpgFilter.ItemLinks(iAloop), BarEditItemLink)
                If TypeOf controlLink.Edit Is RepositoryItemPopupContainerEdit Then
                    popupEdit = CType(controlLink.Edit, RepositoryItemPopupContainerEdit)
                    selectGrid = CType(popupEdit.PopupControl.Controls(0), DevExpress.XtraGrid.GridControl)

                    'only one gridview allowed
                    If selectGrid.MainView IsNot Nothing Then
                        myGrid = CType(selectGrid.MainView, GridView)
                        myGrid.ClearSelection()
                        selectGrid.MainView = myGrid
                    End If
                End If
                If TypeOf controlLink.Edit Is RepositoryItemComboBox Then
                    'simple combo box control
                    controlLink.EditValue = ""
                End If
                If TypeOf controlLink.Edit Is RepositoryItemDateEdit Then
                    controlLink.EditValue = ""
                End If

            End If
        Next


        'set show cancelled jobs value to off, status to = completed
        ChkShowCancelled.EditValue = False
        ' The status text must match a repositoryStatus item, or GetFilterString adds no status
        ' clause.
        comboBoxRibbonStatus.EditValue = "COMPLETED"
        ' Each caption is set together with its operator because the toggle handlers decide the
        ' next state from the caption text alone.
        blnbttnGiven.Caption = "Given To"
        myGivenOp = "="
        blnbttnPriority.Caption = "SLA"
        myPriorityOp = "="
        blnbttnStatus.Caption = "Status is not"
        myStatusOp = "<>"
    End Sub

    Private Sub dateEdit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateEdit.EditValueChanged
        ' The handler assumes the selected tab hosts frmCustServScheduler as its first control.
        Dim oScheduleTab As frmCustServScheduler = CType(tbMain.SelectedTabPage.Controls(0), frmCustServScheduler)
        oScheduleTab.schedJobs.GoToDate(CType(dateEdit.EditValue, Date))
    End Sub

    Private Sub listChangeView_ListItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ListItemClickEventArgs) Handles listChangeView.ListItemClick
        Dim oScheduleTab As frmCustServScheduler = CType(tbMain.SelectedTabPage.Controls(0), frmCustServScheduler)

        ' Indices follow the list order of day, work week and month, and any other index leaves
        ' the view unchanged.
        Select Case e.Index
            Case 0
                'day
                oScheduleTab.schedJobs.ActiveViewType = SchedulerViewType.Day
            Case 1
                'work week
                oScheduleTab.schedJobs.ActiveViewType = SchedulerViewType.WorkWeek
            Case 2
                'month
                oScheduleTab.schedJobs.ActiveViewType = SchedulerViewType.Month

        End Select

    End Sub

    ''' <summary>
    ''' The handler acts only while bJobNoSearch is True. Val reads just the leading number, so
    ''' "123abc" searches for "123", while text with no leading digits becomes 0 and searches for
    ''' "0".
    ''' </summary>
    Private Sub txtFindJobNo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindJobNo.EditValueChanged
        If bJobNoSearch = True Then
            If Trim(txtFindJobNo.EditValue) <> "" Then
                Dim dNo As Double = Val(txtFindJobNo.EditValue)
                FindJobNo(CStr(dNo))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The job number, parent and department are passed to the jobs tab before
    ''' frmCustServJobs_Load, which reloads the tab for that number.
    ''' </summary>
    Private Sub FindJobNo(ByVal sNo As String)
        Dim blnFound As Boolean
        Dim oJobsTab As frmCustServJobs = CType(tbMain.SelectedTabPage.Controls(0), frmCustServJobs)
        blnFound = False 'Search the grid for the job...
        If sNo <> "" Then
            oJobsTab.sJobNo = sNo
            oJobsTab.myDad = myDad
            oJobsTab.myDeptID = myDeptID
            oJobsTab.frmCustServJobs_Load()
        End If
        ' bJobNoSearch is cleared before the text box is emptied, so the EditValueChanged raised
        ' by that reset does not start another search. sJobNo is then reset so later reloads are
        ' not limited to this job.
        bJobNoSearch = False
        txtFindJobNo.EditValue = ""
        oJobsTab.sJobNo = ""
    End Sub

    Private Sub dateFromNotNull_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateFromNotNull.EditValueChanged
        ' The tab is identified by the name of its first control, so other tabs ignore these date
        ' edits.
        If tbMain.SelectedTabPage.Controls(0).Name = "frmCustServManagement" Then
            Dim oManagementTab As frmCustServManagement = CType(tbMain.SelectedTabPage.Controls(0), frmCustServManagement)
            ' The new date is stored even when the range check below fails, but the tab is
            ' refreshed only for a valid range.
            oManagementTab.myDateFrom = CType(dateFromNotNull.EditValue, Date)
            ' While blnDateClick is True, the first of two paired changes only stores its value.
            If Not blnDateClick Then 'DateClick is used so refresh is only done once
                If dateFromNotNull.EditValue > dateToNotNull.EditValue Then
                    cMsgBoxOK("Ok", "Date From Cannot Be Greater Than Date To.", "Error", False, False)
                Else
                    oManagementTab.RefreshDates()
                End If
            End If
        End If
    End Sub

    Private Sub dateToNotNull_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateToNotNull.EditValueChanged
        If tbMain.SelectedTabPage.Controls(0).Name = "frmCustServManagement" Then
            Dim oManagementTab As frmCustServManagement = CType(tbMain.SelectedTabPage.Controls(0), frmCustServManagement)
            ' This handler works the same way as the from-date handler above, storing myDateTo.
            oManagementTab.myDateTo = CType(dateToNotNull.EditValue, Date)
            If Not blnDateClick Then ' DateClick is used so refresh is only done once
                If dateFromNotNull.EditValue > dateToNotNull.EditValue Then
                    cMsgBoxOK("Ok", "Date From Cannot Be Greater Than Date To.", "Error", False, False)
                Else
                    oManagementTab.RefreshDates()
                End If
            End If
        End If
    End Sub

    Private Sub bttnAddMonthTo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bttnAddMonthTo.ItemClick
        ' Both ends move back one month. The from date changes with refresh suppressed, then the
        ' flag is cleared, so the to-date change performs a single check and refresh with both new
        ' values. AddMonths clamps to the month's length, so a 31st moves to the last day of the
        ' previous month.
        blnDateClick = True
        dateFromNotNull.EditValue = CType(dateFromNotNull.EditValue, Date).AddMonths(-1)
        blnDateClick = False
        dateToNotNull.EditValue = CType(dateToNotNull.EditValue, Date).AddMonths(-1)
    End Sub

    Private Sub bttnAddMonthFrom_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bttnAddMonthFrom.ItemClick
        ' Both ends move forward one month, with the to date moved first under suppression and the
        ' from-date change doing the single refresh.
        blnDateClick = True
        dateToNotNull.EditValue = CType(dateToNotNull.EditValue, Date).AddMonths(1)
        blnDateClick = False
        dateFromNotNull.EditValue = CType(dateFromNotNull.EditValue, Date).AddMonths(1)
    End Sub

    Private Sub bttnThisMonth_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bttnThisMonth.ItemClick
        Cursor.Current = Cursors.WaitCursor
        ' Month editors get the current month's English three-letter abbreviation because the
        ' invariant culture is used, and both year editors get the current year.
        dtFromMonth.EditValue = DateTime.Now.ToString("MMM", System.Globalization.CultureInfo.InvariantCulture)
        dtYearFrom.EditValue = DateTime.Now.Year
        dtToMonth.EditValue = DateTime.Now.ToString("MMM", System.Globalization.CultureInfo.InvariantCulture)
        dtYearTo.EditValue = DateTime.Now.Year
        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This sets the range to 1 January through 31 December of the current year and refreshes the
    ''' management tab directly rather than through the date edit handlers. The selected grid rows
    ''' are saved in rowHandles before RefreshDates, and bButtonPressed stays True while it runs.
    ''' </summary>
    Private Sub bttnThisYear_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bttnThisYear.ItemClick
        Dim oManagementTab As frmCustServManagement = CType(tbMain.SelectedTabPage.Controls(0), frmCustServManagement)
        Dim MyDate As Date
        Dim MyDate2 As Date
        bButtonPressed = True
        Dim OutFormat As Boolean = False
        'refresh data with this year
        If s3GBCode.cnstDTBOUTFORMAT = "dd/MM/yyyy" Then
            MyDate2 = CType("31/Dec/" & DateTime.Now.Year, Date)
            MyDate = CType("01/Jan/" & DateTime.Now.Year, Date)
        Else
            MyDate2 = CType("Dec/31/" & DateTime.Now.Year, Date)
            MyDate = CType("Jan/01/" & DateTime.Now.Year, Date)
        End If
        dtFromMonth.EditValue = "Jan"
        dtYearFrom.EditValue = DateTime.Now.Year
        dtToMonth.EditValue = "Dec"
        dtYearTo.EditValue = DateTime.Now.Year
        oManagementTab.myDateFrom = MyDate
        oManagementTab.myDateTo = MyDate2
        rowHandles = oManagementTab.GridView1.GetSelectedRows
        oManagementTab.RefreshDates()
        bButtonPressed = False
    End Sub

    Private Sub bttnLastYear_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bttnLastYear.ItemClick
        ' This works the same as the this-year button but uses DateTime.Now.AddYears(-1).Year for
        ' the dates and the year editors.
        Dim oManagementTab As frmCustServManagement = CType(tbMain.SelectedTabPage.Controls(0), frmCustServManagement)
        Dim MyDate As Date
        Dim MyDate2 As Date
        bButtonPressed = True
        If s3GBCode.cnstDTBOUTFORMAT = "dd/MM/yyyy" Then
            MyDate2 = CType("31/Dec/" & DateTime.Now.AddYears(-1).Year, Date)
            MyDate = CType("01/Jan/" & DateTime.Now.AddYears(-1).Year, Date)
        Else
            MyDate2 = CType("Dec/31/" & DateTime.Now.AddYears(-1).Year, Date)
            MyDate = CType("Jan/01/" & DateTime.Now.AddYears(-1).Year, Date)
        End If
        dtFromMonth.EditValue = "Jan"
        dtYearFrom.EditValue = DateTime.Now.AddYears(-1).Year
        dtToMonth.EditValue = "Dec"
        dtYearTo.EditValue = DateTime.Now.AddYears(-1).Year
        oManagementTab.myDateFrom = MyDate
        oManagementTab.myDateTo = MyDate2
        rowHandles = oManagementTab.GridView1.GetSelectedRows
        oManagementTab.RefreshDates()
        bButtonPressed = False
    End Sub

    Private Sub bttnDeptTot_DownChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bttnDeptTot.DownChanged
        Dim oManagementTab As frmCustServManagement = CType(tbMain.SelectedTabPage.Controls(0), frmCustServManagement)

        ' When the button is down, department totals are shown and export is disabled. When it is
        ' up, per-user totals are shown and export is enabled again.
        If bttnDeptTot.Down = True Then
            oManagementTab.getDeptJobTotals()
            oManagementTab.bttnExport.Enabled = False
        Else
            oManagementTab.getUserJobTotals()
            oManagementTab.bttnExport.Enabled = True
        End If
    End Sub

    Private Sub bttnDeptTot_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bttnDeptTot.ItemClick

    End Sub

    Private Sub blnbttnGiven_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles blnbttnGiven.ItemClick
        ' The caption holds the toggle state: "Not Given To" pairs with "<>" and "Given To" pairs
        ' with "=". GetFilterString reads only myGivenOp.
        If blnbttnGiven.Caption = "Given To" Then
            blnbttnGiven.Caption = "Not Given To"
            myGivenOp = "<>"
        Else
            blnbttnGiven.Caption = "Given To"
            myGivenOp = "="
        End If
    End Sub

    Private Sub blnbttnPriority_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles blnbttnPriority.ItemClick
        ' The caption text "SLA is not" pairs with "<>" and "SLA" pairs with "=".
        If blnbttnPriority.Caption = "SLA" Then
            blnbttnPriority.Caption = "SLA is not"
            myPriorityOp = "<>"
        Else
            blnbttnPriority.Caption = "SLA"
            myPriorityOp = "="
        End If
    End Sub

    Private Sub blnbttnStatus_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles blnbttnStatus.ItemClick

        ' The default set by clearFilters is "Status is not" with "<>". Any caption other than
        ' "Status" switches to "Status" with "=".
        If blnbttnStatus.Caption = "Status" Then
            blnbttnStatus.Caption = "Status is not"
            myStatusOp = "<>"
        Else
            blnbttnStatus.Caption = "Status"
            myStatusOp = "="
        End If
    End Sub

#End Region

#Region "Drop Down Combo Boxes | Add Details"


    Private Sub comboboxLinkPriority_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboboxLinkPriority.EditValueChanged
        ' This runs only while blnMaintLoad is True, and blnDisplay stays False while both type
        ' lists are repopulated.
        If blnMaintLoad = True Then
            blnDisplay = False
            ' The main type id is looked up by description within myDeptID, and the current sub
            ' type is then resolved under that main id before PopMaintypes and PopSubTypes run.
            myType = GetDataDouble("agHELPDESKMAIN", "SYSHELPDESKMAIN", "sDESC='" + Replace(CStr(comboboxLinkPriority.EditValue), "'", "''") + "' AND iDEPTID=" + myDeptID.ToString) 'send - add maintenance priorities of those related to selection within combobox
            mySubType = GetDataDouble("agHELPDESKSUB", "SYSHELPDESKSUB", "sDESC = '" + Replace(CStr(comboboxTypeItem.EditValue), "'", "''") + "' AND iMAINID=" + myType.ToString)
            PopMaintypes()
            PopSubTypes()               'send - empty prioritys belonging to this maintenance - ie dont need to show all the sub maint options.
            blnDisplay = True
        End If
    End Sub

    Private Sub comboboxTypeItem_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboboxTypeItem.EditValueChanged
        Dim lMaintRec As Long
        If blnMaintLoad = True Then
            ' The sub type is resolved under the current myType, so the main type combo must have
            ' set myType first.
            mySubType = GetDataDouble("agHELPDESKSUB", "SYSHELPDESKSUB", "sDESC='" + Replace(CStr(comboboxTypeItem.EditValue), "'", "''") + "' AND iMAINID=" + myType.ToString)
            GetMaintDeptRecords()
            ' When GetMaintDeptRecords leaves blnMaintRec False, a maintenance row linking the
            ' main type, sub type and department is inserted with an id from GetNewSeed.
            If blnMaintRec = False Then
                lMaintRec = GetNewSeed(myDad)
                mySQLString = "INSERT INTO agHELPDESKMAINTENANCE (SYSHELPDESKMAINTENANCE, iPRIORITYASSOCIATE, iASSOCIATEDITEM, iDEPTID) VALUES (" & lMaintRec.ToString & "," & myType.ToString & "," & mySubType.ToString & "," & myDeptID.ToString & ")"
                ' The shared myExec command has its text and connection replaced on each use
                ' before it runs.
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            End If
        End If
    End Sub

#End Region

End Class
