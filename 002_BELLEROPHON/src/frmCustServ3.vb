' Hosts the helpdesk screens for one staff department inside a ribbon form, embedding a scheduler,
' a jobs list, a management view and an admin view as borderless child forms on tabs of tbMain.
' Selecting a ribbon page runs LoadPage, which builds the matching child form on the first visit
' and afterwards finds its tab by caption and reloads it for the current department. The
' department comes from the user's helpdesk record at load, and choosing another one from the
' department list re-captions the ribbon pages and reloads the visible page. Ribbon buttons act on
' whichever child form sits in the selected tab: they build filter clauses, drive the new/update
' job cycle, move date ranges and change scheduler views. Data is read through ADO recordsets and
' an OleDb command on connections held by myDad.
Imports System.Data
Imports System.Windows.forms
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraScheduler

Public Class frmCustServ3

    ''' <summary>
    ''' Each of these four flags records whether its child form's tab has already been added to
    ''' tbMain, so LoadPage creates each tab only once and reuses it afterwards.
    ''' </summary>
    Public blnAdmin As Boolean = False
    Public blnJobs As Boolean
    Public blnSched As Boolean
    Public blnManage As Boolean
    ''' <summary>
    ''' Supplies the ADO and OleDb connections and the user id, and is handed on to every child
    ''' form.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Only used on disposal, to clear its bHelpDeskMain flag.
    ''' </summary>
    Public myMum As frmBellerophon

    ''' <summary>
    ''' SYSID of the department in s3STAFFDEPARTMENTS; every child form is given this value before
    ''' it loads.
    ''' </summary>
    Public myDeptID As Long
    ''' <summary>
    ''' Stays False until frmCustServ_Load has the department ready, so ribbon page changes during
    ''' start-up do not load pages too early.
    ''' </summary>
    Dim blnLoaded As Boolean
    Dim mySQLString As String
    Dim myDeptText As String
    ''' <summary>
    ''' Loop counter for txtFindJobNo, kept at class level.
    ''' </summary>
    Private iAloop As Integer
    ''' <summary>
    ''' Gated by blnLoaded so that pages are only built once the department ID and text are known.
    ''' </summary>
    Private Sub RibbonPageChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonControl.SelectedPageChanged
        If blnLoaded Then
            LoadPage()
        End If
    End Sub
    ''' <summary>
    ''' Ribbon page index selects the child form: 0 scheduler, 1 jobs, 2 management, 3 admin. On a
    ''' first visit the form is made non-top-level, docked into a new tab whose Text ("frmSched",
    ''' "frmJobs", "frmManage", "frmAdmin") later serves as the key for SelectTabPage. On later
    ''' visits the existing form is taken from Controls(0) of that tab and is given the current
    ''' department before it reloads.
    ''' </summary>
    Private Sub LoadPage()
        Dim frmSched As New frmCustServScheduler
        Dim frmJobs As frmCustServJobs
        Dim frmManagement As frmCustServManagement
        Dim frmAdmin As frmCustServAdmin
        Dim myTab As DevExpress.XtraTab.XtraTabPage


        Select Case Me.RibbonControl.SelectedPage.PageIndex
            Case 0
                If blnSched = False Then
                    ' Runs only with the scheduler tab's first creation, so the three filter combo
                    ' lists are filled once and not duplicated on later visits.
                    PopulateSchedFilters()

                    frmSched.TopLevel = False
                    frmSched.Dock = DockStyle.Fill
                    frmSched.myDad = myDad
                    frmSched.myDeptID = myDeptID

                    ' The department group on the ribbon is only shown when the department text is
                    ' exactly "I.T."; the same rule is repeated for each page.
                    If myDeptText = "I.T." Then
                        Me.schedDepartmentGroup.Visible = True
                    Else
                        Me.schedDepartmentGroup.Visible = False
                    End If

                    frmSched.Visible = True

                    myTab = New DevExpress.XtraTab.XtraTabPage
                    myTab.Text = "frmSched"
                    myTab.Controls.Add(frmSched)

                    ' The tab has to be added and selected before LoadForm runs, because the
                    ' filter and other handlers reach the scheduler through
                    ' tbMain.SelectedTabPage.Controls(0).
                    Me.tbMain.TabPages.Add(myTab)
                    blnSched = True
                    tbMain.SelectedTabPage = myTab

                    frmSched.mySchedFilter = ""
                    frmSched.LoadForm()

                Else
                    SelectTabPage(Me.tbMain, "frmSched")
                    ' Swaps the freshly built instance for the one already living in the tab, so
                    ' settings such as its filter carry over.
                    frmSched = Me.tbMain.SelectedTabPage.Controls(0)
                    frmSched.myDeptID = myDeptID
                    frmSched.LoadForm()
                End If

            Case 1
                frmJobs = New frmCustServJobs

                If blnJobs = False Then
                    frmJobs.TopLevel = False
                    frmJobs.Dock = DockStyle.Fill
                    frmJobs.myDad = myDad
                    frmJobs.myDeptID = myDeptID

                    If myDeptText = "I.T." Then
                        Me.jobsDepartmentGroup.Visible = True
                    Else
                        Me.jobsDepartmentGroup.Visible = False
                    End If
                    frmJobs.Visible = True

                    myTab = New DevExpress.XtraTab.XtraTabPage
                    myTab.Text = "frmJobs"
                    myTab.Controls.Add(frmJobs)

                    Me.tbMain.TabPages.Add(myTab)
                    blnJobs = True
                    tbMain.SelectedTabPage = myTab
                    frmJobs.myJobsFilter = ""
                    frmJobs.frmCustServJobs_Load()
                Else
                    SelectTabPage(Me.tbMain, "frmJobs")
                    frmJobs = Me.tbMain.SelectedTabPage.Controls(0)
                    frmJobs.myDeptID = myDeptID
                    frmJobs.frmCustServJobs_Load()
                End If

            Case 2
                frmManagement = New frmCustServManagement
                If blnManage = False Then


                    frmManagement.TopLevel = False
                    frmManagement.Dock = DockStyle.Fill
                    frmManagement.myDad = myDad
                    frmManagement.myDeptID = myDeptID
                    ' Default management range is the last month up to now. These EditValue
                    ' changes raise the date handlers, but those only act while the management tab
                    ' is selected, so the dates are also copied onto the new form directly below.
                    Me.dateFromNotNull.EditValue = Now.AddMonths(-1)
                    Me.dateToNotNull.EditValue = Now
                    frmManagement.myDateFrom = Me.dateFromNotNull.EditValue
                    frmManagement.myDateTo = Me.dateToNotNull.EditValue

                    If myDeptText = "I.T." Then
                        Me.managementDepartmentGroup.Visible = True
                    Else
                        Me.managementDepartmentGroup.Visible = False
                    End If
                    frmManagement.Visible = True

                    myTab = New DevExpress.XtraTab.XtraTabPage
                    myTab.Text = "frmManage"
                    myTab.Controls.Add(frmManagement)

                    Me.tbMain.TabPages.Add(myTab)
                    blnManage = True
                    tbMain.SelectedTabPage = myTab

                Else
                    ' The existing management form only receives the department and the current
                    ' ribbon dates here; their refresh happens through RefreshDates when a date
                    ' editor changes.
                    SelectTabPage(Me.tbMain, "frmManage")
                    frmManagement = Me.tbMain.SelectedTabPage.Controls(0)
                    frmManagement.myDeptID = myDeptID

                    frmManagement.myDateFrom = Me.dateFromNotNull.EditValue
                    frmManagement.myDateTo = Me.dateToNotNull.EditValue

                End If

            Case 3
                frmAdmin = New frmCustServAdmin
                If blnAdmin = False Then
                    frmAdmin.TopLevel = False
                    frmAdmin.Dock = DockStyle.Fill

                    If myDeptText = "I.T." Then
                        Me.adminDepartmentGroup.Visible = True
                    Else
                        Me.adminDepartmentGroup.Visible = False
                    End If
                    frmAdmin.Visible = True
                    frmAdmin.myDad = myDad
                    frmAdmin.myDeptID = myDeptID

                    myTab = New DevExpress.XtraTab.XtraTabPage
                    myTab.Text = "frmAdmin"
                    myTab.Controls.Add(frmAdmin)

                    Me.tbMain.TabPages.Add(myTab)

                    blnAdmin = True
                    tbMain.SelectedTabPage = myTab
                    ' The admin form's two popup containers become the dropdowns of BarButtonItem1
                    ' and barbuttonRemove, so those buttons only work after this tab has been
                    ' built.
                    BarButtonItem1.DropDownControl = frmAdmin.PopupControlContainer1
                    Me.barbuttonRemove.DropDownControl = frmAdmin.PopupControlContainer2
                    frmAdmin.frmLoad()
                    ' Image indexes 0 and 3 match the idle New/Update state that the job buttons
                    ' return to.
                    Me.BarButtonItem2.LargeImageIndex = 0
                    Me.BarButtonItem3.LargeImageIndex = 3

                Else

                    SelectTabPage(Me.tbMain, "frmAdmin")
                    frmAdmin = Me.tbMain.SelectedTabPage.Controls(0)
                    frmAdmin.myDeptID = myDeptID
                    frmAdmin.frmLoad()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Selects every page whose Text equals myTabText in turn, so the last match wins; if nothing
    ''' matches, the previous selection stays and callers then read Controls(0) of that page.
    ''' Exceptions are swallowed.
    ''' </summary>
    Sub SelectTabPage(ByVal myTabControl As DevExpress.XtraTab.XtraTabControl, ByVal myTabText As String)

        Dim page As DevExpress.XtraTab.XtraTabPage

        Try

            For Each page In myTabControl.TabPages
                If page.Text = myTabText Then
                    myTabControl.SelectedTabPage = page
                End If
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Clears the owner's bHelpDeskMain flag when this form goes away; the empty Catch covers the
    ''' case where myMum cannot be reached.
    ''' </summary>
    Private Sub frmCustServ_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bHelpDeskMain = False
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Order matters: the department ID must exist before SetDepartment looks up its text, and
    ''' blnLoaded is set before the first page is selected. Setting SelectedPage raises the
    ''' page-changed event only if the page actually changes, so LoadPage is called explicitly as
    ''' well; if the event already built the scheduler, the second call takes the reuse branch.
    ''' </summary>
    Private Sub frmCustServ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myDeptID = GetDeptID()
        GetDepartmentList()

        blnLoaded = True

        SetDepartment()
        Me.RibbonControl.SelectedPage = Me.RibbonControl.Pages(0)
        LoadPage()

    End Sub
    ''' <summary>
    ''' Reads the department name for myDeptID and prefixes the four ribbon page captions with it,
    ''' e.g. "Finance" gives "Finance Helpdesk Jobs". An unknown ID yields an empty name, which also
    ''' hides the department groups in LoadPage.
    ''' </summary>
    Private Sub SetDepartment()
        myDeptText = GetDataField("s3STAFFDEPARTMENTS", "DEPARTMENT", "SYSID=" & myDeptID.ToString)
        Me.RibbonPage1.Text = myDeptText & " Helpdesk"
        Me.RibbonPage2.Text = myDeptText & " Helpdesk Jobs"
        Me.RibbonPage3.Text = myDeptText & " Helpdesk Maintenance"
        Me.RibbonPage4.Text = myDeptText & " Helpdesk Admin"
    End Sub
    ''' <summary>
    ''' Builds "SELECT field FROM table WHERE clause" from the arguments as given, so callers must
    ''' quote and escape values in myWhere themselves. Returns the field of the first row as text,
    ''' or "" when RecordCount is not positive.
    ''' </summary>
    Function GetDataField(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As String

        Dim myFieldRecords As New ADODB.Recordset
        Dim myData As String = ""

        mySQLString = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
        myFieldRecords.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If myFieldRecords.RecordCount > 0 Then myData = myFieldRecords.Fields(myField).Value.ToString

        myFieldRecords.Close()

        Return myData

    End Function
    ''' <summary>
    ''' Looks up the first helpdesk department linked to the logged-in user. When no row matches,
    ''' ExecuteScalar gives Nothing, which converts to 0; any exception shows "User Name Not Found."
    ''' and also returns 0.
    ''' </summary>
    Public Function GetDeptID() As Integer
        Dim icommand As New OleDbCommand
        Dim x As Integer = 0
        Try
            With myDad
                ' The user id is turned into text with Str and compared as a quoted string against
                ' iUSERID.
                icommand.CommandText = "SELECT TOP 1 iDEPTID from agHELPDESKUSERS WHERE iUSERID='" & Str(.UserId) & "'"
                icommand.Connection = .myOleConnection
                x = icommand.ExecuteScalar()
            End With
        Catch
            cMsgBoxOK("Ok", "User Name Not Found.", "Error", False, False)
        End Try
        Return x

    End Function

    ''' <summary>
    ''' Three-state button driven by its caption: "New" switches to new-job entry (captions
    ''' Add/Cancel, images 1/2, date and time stamped in short "d" and "t" formats); "Add" inserts
    ''' the job and returns to idle; any other caption, i.e. "Save Changes" set by the Update
    ''' button, saves the edited job. The jobs form is reloaded afterwards in every case.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick

        Dim frmJobs As frmCustServJobs

        ' Assumes the selected tab holds the jobs form; the cast needs it to be one.
        frmJobs = Me.tbMain.SelectedTabPage.Controls(0)


        If BarButtonItem2.Caption = "New" Then
            BarButtonItem2.Caption = "Add"
            BarButtonItem3.Caption = "Cancel"
            BarButtonItem2.LargeImageIndex = 1
            BarButtonItem3.LargeImageIndex = 2
            frmJobs.blnNew = True
            frmJobs.lblDate.Text = Format(Now, "d").ToString
            frmJobs.lblTime.Text = Format(Now, "t").ToString
        ElseIf BarButtonItem2.Caption = "Add" Then
            frmJobs.InsertNewJob()
            BarButtonItem2.Caption = "New"
            BarButtonItem3.Caption = "Update"
            BarButtonItem2.LargeImageIndex = 0
            BarButtonItem3.LargeImageIndex = 3
            frmJobs.blnNew = False
            frmJobs.lblDate.Text = ""
            frmJobs.lblTime.Text = ""
        Else
            ' update job.........

            frmJobs.UpdateJob()
            BarButtonItem2.Caption = "New"
            BarButtonItem3.Caption = "Update"
            BarButtonItem2.LargeImageIndex = 0
            BarButtonItem3.LargeImageIndex = 3
            frmJobs.blnNew = False
            frmJobs.blnUpdate = False
            frmJobs.lblDate.Text = ""
            frmJobs.lblTime.Text = ""

        End If
        frmJobs.frmCustServJobs_Load()


    End Sub

    ''' <summary>
    ''' "Update" puts the jobs form into edit mode and renames the partner button to "Save Changes";
    ''' any other caption ("Cancel") drops both new and update flags and restores the idle
    ''' New/Update captions and images 0/3.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Dim frmJobs As frmCustServJobs

        frmJobs = Me.tbMain.SelectedTabPage.Controls(0)

        If BarButtonItem3.Caption = "Update" Then
            BarButtonItem2.Caption = "Save Changes"
            BarButtonItem2.LargeImageIndex = 1
            BarButtonItem3.Caption = "Cancel"
            BarButtonItem3.LargeImageIndex = 2
            frmJobs.blnUpdate = True
            frmJobs.frmCustServJobs_Load()

        Else
            frmJobs.blnNew = False
            frmJobs.blnUpdate = False
            frmJobs.frmCustServJobs_Load()
            BarButtonItem2.Caption = "New"
            BarButtonItem3.Caption = "Update"
            BarButtonItem2.LargeImageIndex = 0
            BarButtonItem3.LargeImageIndex = 3
        End If

    End Sub
    ''' <summary>
    ''' Fills the department list in table order; the text picked later is turned back into a SYSID
    ''' by listDepartments_ListItemClick.
    ''' </summary>
    Private Sub GetDepartmentList()

        Dim myFieldRecords As New ADODB.Recordset

        mySQLString = "SELECT DEPARTMENT FROM s3STAFFDEPARTMENTS"

        myFieldRecords.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If myFieldRecords.RecordCount > 0 Then

            myFieldRecords.MoveFirst()
            Do While Not myFieldRecords.EOF
                Me.listDepartments.Strings.Add(myFieldRecords.Fields("DEPARTMENT").Value)
                myFieldRecords.MoveNext()
            Loop
        End If
        myFieldRecords.Close()

    End Sub

    ''' <summary>
    ''' Maps the clicked name back to its SYSID, doubling single quotes so a name such as "Men's
    ''' Wear" stays a valid literal, then refreshes captions and reloads the current page for that
    ''' department.
    ''' </summary>
    Private Sub listDepartments_ListItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ListItemClickEventArgs) Handles listDepartments.ListItemClick

        Dim intIndex As Integer
        Dim strDepartment As String

        intIndex = e.Index
        strDepartment = Me.listDepartments.Strings.Item(intIndex).ToString

        myDeptID = GetDataField("s3STAFFDEPARTMENTS", "SYSID", "DEPARTMENT='" & Replace(strDepartment, "'", "''") & "'")
        SetDepartment()
        LoadPage()

    End Sub
    ''' <summary>
    ''' Loads the three scheduler/jobs filter dropdowns: full names (forename, space, surname) of
    ''' helpdesk users, statuses and priorities, each in table order. The one recordset object is
    ''' reopened for each query and must be closed in between.
    ''' </summary>
    Private Sub PopulateSchedFilters()
        Dim myFieldRecords As New ADODB.Recordset

        mySQLString = "SELECT sFORENAME + ' ' + sSURNAME as GIVENTO FROM agHELPDESKUSERS"

        myFieldRecords.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If myFieldRecords.RecordCount > 0 Then
            myFieldRecords.MoveFirst()
            Do While Not myFieldRecords.EOF
                Me.repositoryGivenTo.Items.Add(myFieldRecords.Fields("GIVENTO").Value)
                myFieldRecords.MoveNext()
            Loop
        End If
        myFieldRecords.Close()

        mySQLString = "SELECT sSTATUS FROM agHELPDESKSTATUS"

        myFieldRecords.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If myFieldRecords.RecordCount > 0 Then
            myFieldRecords.MoveFirst()
            Do While Not myFieldRecords.EOF
                Me.repositoryStatus.Items.Add(myFieldRecords.Fields("sSTATUS").Value)
                myFieldRecords.MoveNext()
            Loop
        End If
        myFieldRecords.Close()

        mySQLString = "SELECT sPRIORITY FROM agHELPDESKPRIORITY"

        myFieldRecords.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If myFieldRecords.RecordCount > 0 Then
            myFieldRecords.MoveFirst()
            Do While Not myFieldRecords.EOF
                Me.repositoryPriority.Items.Add(myFieldRecords.Fields("sPRIORITY").Value)
                myFieldRecords.MoveNext()
            Loop
        End If
        myFieldRecords.Close()



    End Sub

    ''' <summary>
    ''' Appends one " AND ..." clause per non-empty filter to the child form's current filter text,
    ''' so clicking again without clearing adds the same clauses twice. The scheduler takes user,
    ''' status and priority; the jobs form also takes an inclusive estimated-completion date range.
    ''' </summary>
    Private Sub bttnFilterJobs_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bttnFilterJobs.ItemClick

        Dim frmSched As frmCustServScheduler
        Dim frmJobs As frmCustServJobs
        Dim blnFiltered As Boolean = False

        ' The target is told apart by the child control's Name; anything not named
        ' "frmCustServScheduler" is treated as the jobs form.
        If Me.tbMain.SelectedTabPage.Controls(0).Name = "frmCustServScheduler" Then
            frmSched = Me.tbMain.SelectedTabPage.Controls(0)

            If Me.comboboxGivenTo.EditValue <> "" And Not Me.comboboxGivenTo.EditValue Is Nothing Then
                blnFiltered = True
                frmSched.mySchedFilter = frmSched.mySchedFilter & " AND agHELPDESKUSERS.sFORENAME + ' ' + agHELPDESKUSERS.sSURNAME ='" & Replace(CStr(Me.comboboxGivenTo.EditValue), "'", "''") & "'"
            End If
            If Me.comboBoxStatus.EditValue <> "" And Not Me.comboBoxStatus.EditValue Is Nothing Then
                blnFiltered = True
                frmSched.mySchedFilter = frmSched.mySchedFilter & " AND agHELPDESKSTATUS.sSTATUS ='" & Replace(CStr(Me.comboBoxStatus.EditValue), "'", "''") & "'"
            End If

            If Me.comboBoxPriority.EditValue <> "" And Not Me.comboBoxPriority.EditValue Is Nothing Then
                blnFiltered = True
                frmSched.mySchedFilter = frmSched.mySchedFilter & " AND agHELPDESKPRIORITY.sPRIORITY ='" & Replace(CStr(Me.comboBoxPriority.EditValue), "'", "''") & "'"
            End If

            If blnFiltered = True Then
                frmSched.LoadForm()
                frmSched.gridJobs.RefreshDataSource()
            End If

        Else
            frmJobs = Me.tbMain.SelectedTabPage.Controls(0)

            If Me.comboboxGivenTo.EditValue <> "" And Not Me.comboboxGivenTo.EditValue Is Nothing Then
                blnFiltered = True
                frmJobs.myJobsFilter = frmJobs.myJobsFilter & " AND agHELPDESKUSERS.sFORENAME + ' ' + agHELPDESKUSERS.sSURNAME ='" & Replace(CStr(Me.comboboxGivenTo.EditValue), "'", "''") & "'"
            End If

            If Me.comboBoxStatus.EditValue <> "" And Not Me.comboBoxStatus.EditValue Is Nothing Then
                blnFiltered = True
                frmJobs.myJobsFilter = frmJobs.myJobsFilter & " AND agHELPDESKSTATUS.sSTATUS ='" & Replace(CStr(Me.comboBoxStatus.EditValue), "'", "''") & "'"
            End If

            If Me.comboBoxPriority.EditValue <> "" And Not Me.comboBoxPriority.EditValue Is Nothing Then
                blnFiltered = True
                frmJobs.myJobsFilter = frmJobs.myJobsFilter & " AND agHELPDESKPRIORITY.sPRIORITY ='" & Replace(CStr(Me.comboBoxPriority.EditValue), "'", "''") & "'"
            End If

            If Me.dateEditFrom.EditValue Is Nothing Then
            Else
                blnFiltered = True
                ' Dates are written as MM/dd/yyyy text literals, e.g. 5 March 2024 becomes
                ' '03/05/2024'.
                frmJobs.myJobsFilter = frmJobs.myJobsFilter & " AND agHELPDESKJOBS.dESTCOMPDATE >= '" & Format(Me.dateEditFrom.EditValue, "MM/dd/yyyy") & "'"
            End If

            If Me.dateEditTo.EditValue Is Nothing Then
            Else
                blnFiltered = True
                frmJobs.myJobsFilter = frmJobs.myJobsFilter & " AND agHELPDESKJOBS.dESTCOMPDATE <= '" & Format(Me.dateEditTo.EditValue, "MM/dd/yyyy") & "'"
            End If

            ' The child form is reloaded only when at least one clause was added, so a click with
            ' every filter empty changes nothing.
            If blnFiltered = True Then
                frmJobs.frmCustServJobs_Load()
                frmJobs.gridJobs.RefreshDataSource()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Empties the three combo filters and resets the child form's filter to "", then reloads it;
    ''' the date range is cleared only for the jobs form, the only one that uses it.
    ''' </summary>
    Private Sub bttnClearFilters_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bttnClearFilters.ItemClick
        Me.comboboxGivenTo.EditValue = ""
        Me.comboBoxStatus.EditValue = ""
        Me.comboBoxPriority.EditValue = ""


        If Me.tbMain.SelectedTabPage.Controls(0).Name = "frmCustServScheduler" Then

            Dim myFilter As frmCustServScheduler = Me.tbMain.SelectedTabPage.Controls(0)
            myFilter.mySchedFilter = ""
            myFilter.LoadForm()
            myFilter.gridJobs.RefreshDataSource()

        Else

            Dim myFilter As frmCustServJobs = Me.tbMain.SelectedTabPage.Controls(0)
            Me.dateEditFrom.EditValue = Nothing
            Me.dateEditTo.EditValue = Nothing
            myFilter.myJobsFilter = ""
            myFilter.frmCustServJobs_Load()
            myFilter.gridJobs.RefreshDataSource()

        End If
    End Sub

    ''' <summary>
    ''' Moves the scheduler in the selected tab to the picked date; this expects the scheduler tab
    ''' to be the one shown.
    ''' </summary>
    Private Sub dateEdit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateEdit.EditValueChanged
        Dim frmSched As frmCustServScheduler
        frmSched = Me.tbMain.SelectedTabPage.Controls(0)
        frmSched.schedJobs.GoToDate(CDate(Me.dateEdit.EditValue))
    End Sub

    ''' <summary>
    ''' List positions map to views: 0 Week, 1 Month, 2 Timeline; any other index leaves the view
    ''' unchanged.
    ''' </summary>
    Private Sub listChangeView_ListItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ListItemClickEventArgs) Handles listChangeView.ListItemClick
        Dim frmSched As frmCustServScheduler
        Dim intIndex As Integer

        frmSched = Me.tbMain.SelectedTabPage.Controls(0)
        intIndex = e.Index

        Select Case intIndex
            Case 0
                frmSched.schedJobs.ActiveViewType = SchedulerViewType.Week
            Case 1
                frmSched.schedJobs.ActiveViewType = SchedulerViewType.Month
            Case 2
                frmSched.schedJobs.ActiveViewType = SchedulerViewType.Timeline
        End Select
    End Sub

    ''' <summary>
    ''' First looks for the number among the rows already in the grid, comparing the "Job No" column
    ''' as text and focusing the last match. If none is found the jobs form is reloaded with a
    ''' filter on iJOBNO built with Val, e.g. "12ab" gives " AND iJOBNO=12", while an empty box
    ''' clears the filter. The box is emptied at the end either way.
    ''' </summary>
    Private Sub txtFindJobNo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles txtFindJobNo.ItemClick

        Dim blnFound As Boolean
        Dim myFilter As frmCustServJobs
        Dim myRowData As DataRow


        myFilter = Me.tbMain.SelectedTabPage.Controls(0)

        blnFound = False

        For iAloop = 0 To myFilter.gridviewJobs.RowCount - 1
            myRowData = myFilter.gridviewJobs.GetDataRow(iAloop)

            If (myRowData.Item("Job No").ToString = Me.txtFindJobNo.EditValue) = True Then
                myFilter.gridviewJobs.FocusedRowHandle = iAloop
                blnFound = True
            End If

        Next

        If blnFound = False Then
            If Me.txtFindJobNo.EditValue = "" Then
                myFilter.myJobsFilter = ""
            Else
                ' This replaces the whole filter rather than appending, so earlier ribbon filters
                ' are dropped for the search.
                myFilter.myJobsFilter = " AND iJOBNO=" & Val(Me.txtFindJobNo.EditValue.ToString).ToString
            End If
            myFilter.myDad = myDad
            myFilter.myDeptID = myDeptID
            myFilter.frmCustServJobs_Load()
        End If

        Me.txtFindJobNo.EditValue = ""
    End Sub

    ''' <summary>
    ''' Pushes the new start date to the management form and refreshes it, but only while that
    ''' form's tab is selected.
    ''' </summary>
    Private Sub dateFromNotNull_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateFromNotNull.EditValueChanged
        Dim myService As frmCustServManagement

        If Me.tbMain.SelectedTabPage.Controls(0).Name = "frmCustServManagement" Then
            myService = Me.tbMain.SelectedTabPage.Controls(0)
            myService.myDateFrom = Me.dateFromNotNull.EditValue
            myService.RefreshDates()
        End If

    End Sub

    ''' <summary>
    ''' Same as the start date handler, for the end of the range.
    ''' </summary>
    Private Sub dateToNotNull_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateToNotNull.EditValueChanged
        Dim myService As frmCustServManagement

        If Me.tbMain.SelectedTabPage.Controls(0).Name = "frmCustServManagement" Then
            myService = Me.tbMain.SelectedTabPage.Controls(0)
            myService.myDateTo = Me.dateToNotNull.EditValue
            myService.RefreshDates()
        End If
    End Sub

    ''' <summary>
    ''' Extends the end date by one month; changing EditValue raises dateToNotNull_EditValueChanged,
    ''' which refreshes the management view. AddMonths keeps the day where it can and clamps it
    ''' otherwise, e.g. 31 January becomes 28 or 29 February.
    ''' </summary>
    Private Sub bttnAddMonthTo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bttnAddMonthTo.ItemClick
        Dim myDateFrom As Date = Me.dateToNotNull.EditValue
        Me.dateToNotNull.EditValue = myDateFrom.AddMonths(1)
    End Sub

    ''' <summary>
    ''' Moves the start date back one month, e.g. 15 March becomes 15 February, which widens the
    ''' range and triggers the same refresh through the start date handler.
    ''' </summary>
    Private Sub bttnAddMonthFrom_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bttnAddMonthFrom.ItemClick
        Dim myDateFrom As Date = Me.dateFromNotNull.EditValue
        Me.dateFromNotNull.EditValue = myDateFrom.AddMonths(-1)
    End Sub
    ''' <summary>
    ''' Opens help for the hovered control, keyed by this form's name and the control's name. The
    ''' control's text is used as the field name; when it has no Text member or the text is empty,
    ''' "Help" is used instead.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim fieldname As String
        Try
            fieldname = sender.text
        Catch ex As Exception
            fieldname = "Help"
        End Try
        If fieldname = "" Then fieldname = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, fieldname, Nothing)

    End Sub
    ''' <summary>
    ''' Walks the control tree depth first and attaches DoHelp to MouseHover on every nested
    ''' control; the form passed in gets no handler itself, only its descendants.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each myControl As Control In ParentCont.Controls
            If myControl.Controls.Count > 0 Then
                ItterateControls(myControl)
            End If
            Try
                AddHandler myControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub
    ''' <summary>
    ''' Attaches the hover-help handlers to every control present at load time.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    Private Sub RibbonControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonControl.Click

    End Sub
End Class
