' Partial frmCustServ code that drives the ribbon and the main tab control, and adds mouse-hover
' help to every child control when the form loads. Changing the ribbon page or the tab runs the
' handlers below, which reset shared filter state, choose which ribbon pages and groups show, and
' build each tab's hosted child form on its first visit. The filterschanged, bInfoSearch and
' bLegacySearch flags are shared with the rest of the class and decide whether resets and searches
' happen. TabChange relies on each tab page holding at most one child form, always at Controls(0).
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.Utils
Partial Public Class frmCustServ
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Children are handled before their parent control gets its handler, and ParentCont itself
    ''' never gets one, so hover help covers only descendants of the control passed in. AddHandler
    ''' adds a fresh handler on every call, so running this twice over the same controls would make
    ''' DoHelp run twice per hover; it is called once, from Load.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        'To add mouseover help to the controls on the form - searches recursively,
        'For each control
        Dim myCont As System.Windows.Forms.Control
        For Each myCont In ParentCont.Controls
            'Has it got any child controls?
            Dim bChild As Boolean = myCont.Controls.Count > 0
            'If it has then we need to iterate it recursively
            If bChild = True Then
                ItterateControls(myCont)
            End If
            'This swallows errors whilst adding
            Try
                AddHandler myCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting from the form itself covers every nested control once the designer has created
        ' them, which is why this runs in Load and not in the constructor.
        ItterateControls(Me)
    End Sub
    Private Sub repoJobFind_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles repoJobFind.ButtonPressed
        Dim bttn As DevExpress.XtraEditors.BaseEdit = CType(sender, DevExpress.XtraEditors.BaseEdit)

        ' A blank box does nothing. Val reads only the leading numeric part, so "1234abc" searches
        ' for job 1234 and "abc" searches for job 0.
        If Trim(bttn.EditValue) <> "" Then
            Dim dEdit As Double
            dEdit = Val(bttn.EditValue)
            FindJobNo(dEdit)
        Else

        End If


    End Sub

    Private Sub RibbonControl_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonPageChangingEventArgs) Handles RibbonControl.SelectedPageChanging
        'If we are selecting a new ribbon page then clear down all values and filters
        If Not e.Page Is Nothing Then
            ' filterschanged acts as a dirty flag. When it is set, every ribbon filter goes back
            ' to its default before the new page shows: no type, job, search text, staff, customer
            ' or dates, and the "Status is not" COMPLETED filter, which leaves out completed jobs.
            ' myGivenOp, myStatusOp and myPriorityOp hold the comparison operators that match the
            ' button captions, so each caption and its operator must be changed together.
            If filterschanged = True Then
                comboboxTypeItem.EditValue = Nothing
                txtFindJobNo.EditValue = Nothing
                bttnInfoSearch.EditValue = Nothing
                legacysearch.EditValue = Nothing
                comboboxRibbonGivenTo.EditValue = Nothing
                comboBoxRibbonStatus.EditValue = "COMPLETED"
                comboBoxRibbonPriority.EditValue = Nothing
                comboBoxRibbonStaff.EditValue = Nothing
                comboBoxRibbonCust.EditValue = Nothing
                dateEditFrom.EditValue = Nothing
                dateEditTo.EditValue = Nothing
                frmCustServJobs.memoNotes.Text = ""
                blnbttnGiven.Caption = "Given To"
                myGivenOp = "="
                blnbttnStatus.Caption = "Status is not"
                myStatusOp = "<>"
                blnbttnPriority.Caption = "SLA"
                myPriorityOp = "="
                filterschanged = False

            End If
            'If we are going into the new maintain tab set the filters changed to true so it will be cleared going back as it uses search combo
            If e.Page.Text.Contains("Maintenance") Then
                filterschanged = True
            End If
        Else

        End If

    End Sub

    Private Sub comboboxLinkPriority_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles comboboxLinkPriority.ItemClick
    End Sub

    Private Sub repoJobFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles repoJobFind.KeyDown

    End Sub

    Private Sub repoJobFind_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles repoJobFind.KeyPress
    End Sub

    Private Sub bttnInfoSearch_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnInfoSearch.EditValueChanged
        ' InfoSearch runs only while bInfoSearch is True. When the flag is False, edits to the box
        ' do nothing, and that includes the reset to Nothing on a ribbon page change.
        If bInfoSearch = True Then
            InfoSearch(bttnInfoSearch.EditValue)
        End If
    End Sub

    Private Sub repolegacysearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles repolegacysearch.KeyPress

    End Sub

    Private Sub legacysearch_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles legacysearch.EditValueChanged
        ' Same rule as the info search: legSearch runs only while bLegacySearch is True.
        If bLegacySearch = True Then
            legSearch(legacysearch.EditValue)
        End If
    End Sub

    Private Sub tbMain_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tbMain.SelectedPageChanged

    End Sub

    Private Sub tbMain_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles tbMain.SelectedPageChanging
        ' TabChange runs while the page is still changing, so the target page's child form is
        ' built and loaded before the page is shown.
        TabChange(e.Page)

    End Sub
    Private Sub TabChange(ByVal myPage As XtraTabPage)
        ' A page with no name skips everything, including the ribbon update.
        If myPage.Name <> "" Then
            ' If the tab control or any of the five pages was hidden, all of them and the ribbon
            ' are shown again together.
            If tbMain.Visible = False Or tpJobs.PageVisible = False Or tpMaint.PageVisible = False Or tpManage.PageVisible = False Or tpSched.PageVisible = False Or tpSummary.PageVisible = False Then
                tbMain.Visible = True
                tpJobs.PageVisible = True
                tpMaint.PageVisible = True
                tpManage.PageVisible = True
                tpSched.PageVisible = True
                tpSummary.PageVisible = True
                RibbonControl.Visible = True
            End If
            ShowHideRibbonButtons(myPage.Name)
            ' The filter string is rebuilt only after the ribbon groups are set for the new page.
            sFilterString = GetFilterString()
            ' This overrides what ShowHideRibbonButtons set for rpageSearch, so the Search page
            ' ends up visible only on the Jobs tab.
            rpageSearch.Visible = False
            Select Case myPage.Name
                Case "tpJobs"
                    rpageSearch.Visible = True
                    Dim myJobsPage As frmCustServJobs
                    ' An empty page means a first visit. The jobs form is embedded as a
                    ' non-top-level child filling the page, and it is given this form as myMum so
                    ' it can reach back to the shared ribbon state.
                    If myPage.Controls.Count = 0 Then
                        myJobsPage = New frmCustServJobs()
                        myJobsPage.TopLevel = False
                        myJobsPage.Dock = DockStyle.Fill
                        myJobsPage.myDad = Me.myDad
                        myJobsPage.myMum = Me
                        myJobsPage.myDeptID = Me.myDeptID
                        myJobsPage.Visible = True

                        myPage.Controls.Add(myJobsPage)

                        ' Loading happens after the form is added to the page. The shared frmDoc
                        ' is then pointed at the new jobs form as its helpdesk parent and set up
                        ' to fill its host, but it is left hidden.
                        myJobsPage.frmCustServJobs_Load()
                        frmDoc.myDad = Me.myDad
                        frmDoc.myMumHelpDesk = myJobsPage

                        frmDoc.docCategory = "Helpdesk"
                        frmDoc.btnSearchCust.Text = "Document Job Search"

                        frmDoc.TopLevel = False

                        frmDoc.Visible = True
                        frmDoc.Visible = False   ' (in no parent: unseen, as on Windows)

                        frmDoc.Dock = DockStyle.Fill
                        frmDoc.BringToFront()

                        frmDoc.popDocGrid("")
                    Else
                        Dim bttnReload As Boolean
                        myJobsPage = CType(myPage.Controls(0), frmCustServJobs)
                        ' On later visits the jobs form reloads only when the department has
                        ' changed since it was last loaded, so moving between tabs within one
                        ' department keeps its current data.
                        If myJobsPage.myDeptID <> Me.myDeptID Then
                            myJobsPage.myDeptID = Me.myDeptID
                            bttnReload = True
                        Else

                            bttnReload = False
                        End If

                        If bttnReload = True Then
                            myJobsPage.frmCustServJobs_Load()

                        End If

                    End If

                    ' The Edit ribbon page is selected on every Jobs visit. frmJobsPage keeps the
                    ' current jobs form for the other code in the class.
                    Me.RibbonControl.SelectedPage = Me.rpageEdit

                    frmJobsPage = myJobsPage
                Case "tpSched"
                ' The scheduler is given the ribbon, the tab control and this form, so it can work
                ' with them directly. GetDoNotIncludeID runs before the first LoadForm.
                If myPage.Controls.Count = 0 Then

                    Dim mySchedPage As New frmCustServScheduler()
                    mySchedPage.TopLevel = False
                    mySchedPage.Dock = DockStyle.Fill
                    mySchedPage.myDad = Me.myDad
                    mySchedPage.myDeptID = Me.myDeptID
                    mySchedPage.myRibbon = Me.RibbonControl
                    mySchedPage.myTab = Me.tbMain
                    mySchedPage.myMain = Me
                    mySchedPage.Visible = True

                    myPage.Controls.Add(mySchedPage)
                    GetDoNotIncludeID()
                    mySchedPage.LoadForm()

                Else
                    ' Unlike the jobs form, the scheduler reloads on every visit, whether or not
                    ' the department has changed.
                    Dim mySchedPage As frmCustServScheduler = CType(myPage.Controls(0), frmCustServScheduler)
                    mySchedPage.myDeptID = Me.myDeptID
                    mySchedPage.LoadForm()
                End If

                Case "tpManage"
                    If myPage.Controls.Count = 0 Then
                        Dim myManagePage As New frmCustServManagement()

                        myManagePage.TopLevel = False
                        myManagePage.Dock = DockStyle.Fill
                        myManagePage.myDad = Me.myDad
                        myManagePage.myMum = Me

                        myManagePage.myDeptID = Me.myDeptID
                        myManagePage.myChartType = "Line"
                        ' The month and year pickers are joined into the first day of each month,
                        ' in the order that cnstDTBOUTFORMAT names. For month 3 and year 2020,
                        ' "dd/MM/yyyy" gives "01/3/2020" and any other format gives "3/01/2020";
                        ' CDate then reads the string.
                        If s3GBCode.cnstDTBOUTFORMAT = "dd/MM/yyyy" Then
                            myManagePage.myDateFrom = CDate("01/" & dtFromMonth.EditValue & "/" & dtYearFrom.EditValue)
                            myManagePage.myDateTo = CDate("01/" & dtToMonth.EditValue & "/" & dtYearTo.EditValue)
                        Else : myManagePage.myDateFrom = CDate(dtFromMonth.EditValue & "/01/" & dtYearFrom.EditValue)
                            myManagePage.myDateTo = CDate(dtToMonth.EditValue & "/01/" & dtYearTo.EditValue)

                        End If

                        ' The department toggle picks which totals to load, both on the first
                        ' visit and on later visits. The totals load before the form is added to
                        ' the page. radPerc is set to its first option only when the form is
                        ' created, so later visits keep whatever the user chose.
                        If bttnDeptTot.Down = True Then
                            myManagePage.getDeptJobTotals()
                        Else
                            myManagePage.getUserJobTotals()
                        End If
                        myManagePage.radPerc.SelectedIndex = 0

                        myManagePage.Visible = True

                        myPage.Controls.Add(myManagePage)

                    Else

                        Dim myManagePage As frmCustServManagement = CType(myPage.Controls(0), frmCustServManagement)
                        myManagePage.myDeptID = Me.myDeptID
                        If bttnDeptTot.Down = True Then
                            myManagePage.getDeptJobTotals()
                        Else
                            myManagePage.getUserJobTotals()
                        End If

                    End If

                Case "tpMaint"
                    ' The maintenance type, subtype and department lists are filled before the
                    ' admin form loads. The two ribbon drop-down buttons are wired to popup
                    ' containers owned by the admin form, so those popups exist only once this tab
                    ' has been visited.
                    If myPage.Controls.Count = 0 Then
                        Dim myAdminPage As New frmCustServAdmin()
                        PopMaintypes()
                        PopSubTypes()
                        GetMaintDeptRecords()
                        PopMaintypes()
                        myAdminPage.TopLevel = False
                        myAdminPage.Dock = DockStyle.Fill
                        myAdminPage.Visible = True
                        myAdminPage.myDad = Me.myDad
                        myAdminPage.myDeptID = myDeptID
                        myAdminPage.myMum = Me
                        BarButtonItem1.DropDownControl = myAdminPage.PopupControlContainer1
                        barbuttonRemove.DropDownControl = myAdminPage.PopupControlContainer2
                        myPage.Controls.Add(myAdminPage)
                        barbttnNew.LargeImageIndex = 0
                        barbttnUpdate.LargeImageIndex = 3
                        myAdminPage.frmLoad()
                    Else
                        ' Later visits refill the same lists and run frmLoad again for the current
                        ' department.
                        Dim myAdminPage As frmCustServAdmin = CType(myPage.Controls(0), frmCustServAdmin)
                        myAdminPage.myDeptID = Me.myDeptID
                        PopMaintypes()
                        PopSubTypes()
                        GetMaintDeptRecords()
                        myAdminPage = CType(myPage.Controls(0), frmCustServAdmin)
                        myAdminPage.myDeptID = Me.myDeptID
                        myAdminPage.myMum = Me
                        myAdminPage.frmLoad()
                    End If
                Case "tpSummary"
                    ' The summary has no hosted form and is reloaded on every visit.
                    LoadSummary()
            End Select

        End If
    End Sub

    Private Sub LoadPage()

    End Sub

    Private Sub ShowHideRibbonButtons(ByVal sName As String)
        ' rpageView ends up visible for all five tabs. A name not listed here changes nothing
        ' except rpageSearch, which stays visible. For tpSched, rpageSearch is set False and then
        ' True, so it ends up visible.
        rpageSearch.Visible = True
        Select Case sName
            Case "tpSummary"
                rpageEdit.Visible = False
                rpageFilter.Visible = False
                rpageSearch.Visible = False
                rpageView.Visible = True
                rpgEditJob.Visible = False
                rpgFilter.Visible = False
                rpgSearchJobs.Visible = False
                rpgSchedView.Visible = False
                rpgManageView.Visible = False
                rpgMaint.Visible = False


            Case "tpJobs"
                rpageEdit.Visible = True
                rpageFilter.Visible = True
                rpageSearch.Visible = True
                rpageView.Visible = True
                rpgEditJob.Visible = True
                rpgFilter.Visible = True
                rpgSearchJobs.Visible = True
                rpgSchedView.Visible = False
                rpgManageView.Visible = False
                rpgMaint.Visible = False

            Case "tpSched"
                rpageSearch.Visible = False
                rpageEdit.Visible = False
                rpageFilter.Visible = True
                rpageSearch.Visible = True
                rpageView.Visible = True
                rpgEditJob.Visible = False
                rpgFilter.Visible = True
                rpgSearchJobs.Visible = False
                rpgSchedView.Visible = True
                rpgManageView.Visible = False
                rpgMaint.Visible = False

            Case "tpManage"
                rpageEdit.Visible = False
                rpageFilter.Visible = False
                rpageSearch.Visible = False
                rpageView.Visible = True
                rpgEditJob.Visible = False
                rpgFilter.Visible = False
                rpgSearchJobs.Visible = False
                rpgSchedView.Visible = False
                rpgManageView.Visible = True
                rpgMaint.Visible = False


            Case "tpMaint"
                rpageEdit.Visible = True
                rpageFilter.Visible = False
                rpageSearch.Visible = False
                rpageView.Visible = True
                rpgEditJob.Visible = False
                rpgFilter.Visible = False
                rpgSearchJobs.Visible = False
                rpgSchedView.Visible = False
                rpgManageView.Visible = False
                rpgMaint.Visible = True

        End Select

    End Sub


    Private Sub RibbonControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonControl.Click

    End Sub
    Private Sub chk3D_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles chk3D.CheckedChanged

        Dim i As Integer = 0
        ' While 3D is checked, the chart types named here are hidden from the chart list.
        ' Unchecking shows every link again, including any that were hidden some other way.
        If chk3D.Checked Then
            For i = 0 To listViewChart.ItemLinks.Count - 1
                Dim Link As BarItemLink = listViewChart.ItemLinks(i)
                If Link.Caption = "Manhattan Bar" Or Link.Caption = "Side By Side Gantt" Or Link.Caption = "Stacked Bar" Or Link.Caption = "Candle Stick" Or Link.Caption = "Gantt" Or Link.Caption = "Point" Or Link.Caption = "Polar Area" Or Link.Caption = "Polar Line" Or Link.Caption = "Polar Point" Or Link.Caption = "Radar Area" Or Link.Caption = "Radar Line" Or Link.Caption = "Radar Point" Or Link.Caption = "Range Bar" Or Link.Caption = "Side By Side Range Bar" Or Link.Caption = "Stock" Then
                    Link.Visible = False
                End If

            Next
        Else
            For i = 0 To listViewChart.ItemLinks.Count - 1
                Dim Link As BarItemLink = listViewChart.ItemLinks(i)
                Link.Visible = True
            Next
        End If
    End Sub
End Class
