' Hosts the system-administration screens inside one tab control, xtcSystem, and opens each one
' from a ribbon button. Every button handler follows the same path. It asks CanUserAccess whether
' the current user (myDad.UserId) may use that button. If the screen's Boolean flag shows it is
' not yet open, it builds the child form, embeds it docked in a new XtraTabPage, runs its start-up
' method and stores the result of LogUserScreen in the form's Tag; otherwise it passes the tab
' caption to SelectNewTabPage. The public b flags are the shared state that keeps each screen to a
' single tab, and edition constants such as cnstbHelpDeskVer, cnstbCRMVer, cnstPDAAccess and
' cnstWEBAccess decide which sub-pages survive or whether a screen opens at all.
Imports ADODB

Public Class mySysMenu
    ''' <summary>
    ''' Main form handed to every child screen; its UserId feeds every permission check and log
    ''' call, and its myConnection is used for the job-role query.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Form whose bSystemMenu flag is cleared when this menu is disposed; nothing else in this
    ''' class reads it.
    ''' </summary>
    Public myMum As frmBellerophon

    ''' <summary>
    ''' One flag per embedded screen, set to True by its handler as soon as the screen's tab is
    ''' created, so a second click selects the existing tab instead of building a duplicate. bTMaint
    ''' is shared by both CRM task buttons.
    ''' </summary>
    Public bUser As Boolean
    Public bStaff As Boolean
    Public bSysAlerts As Boolean
    Public bSecurity As Boolean
    Public bPOManagement1 As Boolean
    Public bReports As Boolean
    Public bUserSec As Boolean
    Public bLUMaint As Boolean
    Public bTMaint As Boolean
    Public bIMaint As Boolean
    Public bRMaint As Boolean
    Public bCRMEvents As Boolean
    Public bCurr As Boolean
    Public bDiv As Boolean
    Public bOutlet As Boolean
    Public bSQLTool As Boolean
    Public bSOMaint As Boolean
    Public bUsersInScreens As Boolean
    Public bPDA As Boolean
    Public bWEB As Boolean
    Public bSysMods As Boolean

    Public Sub New()
        ' InitializeComponent must run before FormLoad or any click handler, because they all
        ' reference designer-created controls such as bbiCurr and xtcSystem.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Sets the currency button caption by edition; bbiCurr.Caption is later used both as the tab
    ''' text and as the key passed to SelectNewTabPage, so changing it after the tab is open would
    ''' leave the two out of step.
    ''' </summary>
    Sub FormLoad()
        ' The full-edition caption inserts the text of cnstVATNAME between "Currency/" and "
        ' Maint.".
        bbiCurr.Caption = "Currency/" & cnstVATNAME & " Maint."

        ' Either the help-desk or the CRM edition overrides the caption with the plain currency
        ' wording, so the inserted name only appears when both constants are False.
        If cnstbHelpDeskVer Or cnstbCRMVer Then
            bbiCurr.Caption = "Currency Maint."
        End If

    End Sub

    ''' <summary>
    ''' Tells myMum that the system menu is gone so it can be opened again from there.
    ''' </summary>
    Private Sub mySysMenu_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Any exception, for example a NullReferenceException when myMum was never assigned, is
        ' swallowed so disposal still completes.
        Try
            myMum.bSystemMenu = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens Staff and Users, then grafts edition-specific role editors into the child's own
    ''' xtcStaffNew tab control.
    ''' </summary>
    Private Sub bbiStaff_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiStaff.ItemClick
        ' Name is this menu's form name, so permissions are checked per menu form and button name
        ' pair; the screen opens only when the check returns True.
        If CanUserAccess(myDad, Name, bbiStaff.Name, myDad.UserId.ToString, False) = True Then

            Dim fr As frmStaffAndUser
            If bStaff = False Then
                fr = New frmStaffAndUser
                ' TopLevel must be False before the form can be added as a control of a tab page;
                ' Fill makes it resize with the tab.
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                ' Gives the child a reference back to this menu.
                fr.myMum = Me
                ' The flag is set before the tab is built, so the duplicate check already holds
                ' while FormStart runs.
                bStaff = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = "Staff and Users"
                myTab.ImageIndex = 5
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab

                ' FormStart runs only after the form sits in a selected tab, so it starts up
                ' already parented and visible.
                fr.FormStart()
                ' The value returned by LogUserScreen is kept in Tag under the "System Options"
                ' area with the tab caption as the screen name.
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

                ' Outside the help-desk edition, a job-role editor is placed on the second page of
                ' xtcStaffNew (index 1), which is assumed to be the job-roles page.
                If cnstbHelpDeskVer = False Then
                    Dim staffj As New frmStaffRole
                    staffj.TopLevel = False
                    staffj.Dock = DockStyle.Fill
                    staffj.myDad = myDad
                    staffj.Visible = True
                    fr.xtcStaffNew.TabPages.Item(1).Controls.Add(staffj)
                Else
                    ' In the help-desk edition both role pages are removed from the staff screen.
                    fr.xtpJobRoles.Dispose()
                    fr.xtpCustRole.Dispose()
                End If

                ' Only the CRM edition adds the customer-role editor, preselecting its second page
                ' and hiding its tab header so only that page shows inside the third staff page
                ' (index 2).
                If cnstbCRMVer Then
                    Dim staffc As New frmCustRole
                    staffc.TopLevel = False
                    staffc.Dock = DockStyle.Fill
                    staffc.myDad = myDad
                    staffc.Visible = True
                    staffc.XtraTabControl1.SelectedTabPage = staffc.XtraTabPage2
                    staffc.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
                    fr.xtcStaffNew.TabPages.Item(2).Controls.Add(staffc)

                Else
                    ' Without the CRM edition the customer-role page is removed, so in a full
                    ' non-CRM build the staff screen keeps the job-role page only.
                    fr.xtpCustRole.Dispose()
                End If


            Else
                ' The tab text "Staff and Users" set above is the key used to find the open tab,
                ' so the two strings must stay identical.
                SelectNewTabPage(xtcSystem, "Staff and Users")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the Users screen; besides myDad and mymum it also receives this menu as MainForm.
    ''' </summary>
    Private Sub bbiUsers_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiUsers.ItemClick
        If CanUserAccess(myDad, Name, bbiUsers.Name, myDad.UserId.ToString, False) = True Then

            If bUser = False Then
                Dim fr As New frmUserNew
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.mymum = Me
                fr.MainForm = Me
                bUser = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = "Users"
                myTab.ImageIndex = 3
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab

                fr.FormStart()
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

            Else
                ' Must match the "Users" tab text set above.
                SelectNewTabPage(xtcSystem, "Users")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens System Alerts in its own tab, also passing this menu as MainForm.
    ''' </summary>
    Private Sub bbiSysAlerts_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSysAlerts.ItemClick
        If CanUserAccess(myDad, Name, bbiSysAlerts.Name, myDad.UserId.ToString, False) = True Then

            If bSysAlerts = False Then
                Dim fr As New frmSystemAlerts
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.myMum = Me
                fr.MainForm = Me
                bSysAlerts = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = "System Alerts"
                myTab.ImageIndex = 2
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab

                fr.FormStart()
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

            Else
                ' Must match the "System Alerts" tab text set above.
                SelectNewTabPage(xtcSystem, "System Alerts")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens User and Group Security, guarded by the bUserSec flag.
    ''' </summary>
    Private Sub bbiUserGroupSec_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiUserGroupSec.ItemClick
        If CanUserAccess(myDad, Name, bbiUserGroupSec.Name, myDad.UserId.ToString, False) = True Then

            If bUserSec = False Then
                Dim fr As New frmUserSecurity
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.myMum = Me
                bUserSec = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = "User and Group Security"
                myTab.ImageIndex = 4
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab

                fr.FormStart()
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

            Else
                ' Must match the tab caption set above.
                SelectNewTabPage(xtcSystem, "User and Group Security")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Purchase Management; its flag is bPOManagement1 and the back reference goes into the
    ''' child's mymum1 property.
    ''' </summary>
    Private Sub bbiPurchManage_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPurchManage.ItemClick
        If CanUserAccess(myDad, Name, bbiPurchManage.Name, myDad.UserId.ToString, False) = True Then

            If bPOManagement1 = False Then
                Dim fr As New frmPOManage
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.mymum1 = Me
                fr.MainForm = Me
                bPOManagement1 = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = "Purchase Management"
                myTab.ImageIndex = 0
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab

                fr.FormStart()
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

            Else
                ' Must match the "Purchase Management" tab text set above.
                SelectNewTabPage(xtcSystem, "Purchase Management")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the Report Store screen, guarded by the bReports flag.
    ''' </summary>
    Private Sub bbiRepStore_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiRepStore.ItemClick
        If CanUserAccess(myDad, Name, bbiRepStore.Name, myDad.UserId.ToString, False) = True Then

            If bReports = False Then
                Dim fr As New frmReportStore1
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.mymum = Me
                bReports = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = "Report Store"
                myTab.ImageIndex = 13
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab

                fr.FormStart()
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)


            Else
                ' Must match the "Report Store" tab text set above.
                SelectNewTabPage(xtcSystem, "Report Store")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Lookup Maintenance, guarded by the bLUMaint flag.
    ''' </summary>
    Private Sub bbiLUMaint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiLUMaint.ItemClick
        If CanUserAccess(myDad, Name, bbiLUMaint.Name, myDad.UserId.ToString, False) = True Then



            If bLUMaint = False Then
                Dim fr As New frmLUMaint
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.myMum = Me
                bLUMaint = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = "Lookup Maintenance"
                myTab.ImageIndex = 6
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab

                fr.FormStart()
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

            Else
                ' Must match the "Lookup Maintenance" tab text set above.
                SelectNewTabPage(xtcSystem, "Lookup Maintenance")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the task editor in add mode on its first page, fills its job-role list straight from
    ''' the database and sets one button's visibility from a second permission check; the wait
    ''' cursor covers the database work.
    ''' </summary>
    Private Sub bbiCRMTaskAdmin_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCRMTaskAdmin.ItemClick
        Cursor.Current = Cursors.WaitCursor


        If CanUserAccess(myDad, Name, bbiCRMTaskAdmin.Name, myDad.UserId.ToString, False) = True Then

            ' bTMaint is shared with the flow-chart button, so if either button has already opened
            ' the task tab, this one just selects "CRM Task Admin" and leaves whatever page that
            ' tab is showing.
            If bTMaint = False Then
                Dim fr As New frmNewTask
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.myMum = Me
                bTMaint = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = "CRM Task Admin"
                myTab.ImageIndex = 8
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab
                ' Puts the form in add mode and shows its first inner page before the lists are
                ' filled.
                fr.action = "add"
                fr.XtraTabControl1.SelectedTabPageIndex = 0


                fr.popLB()
                fr.btnTaskFind.Visible = False
                fr.txtTaskEdit.Visible = False
                fr.txtTaskEdit.Text = ""

                ' Reads every job role in sJobRole order; for rows named A, C, B the list box ends
                ' up showing A, B, C.
                Dim rstJRoles As ADODB.Recordset
                rstJRoles = New ADODB.Recordset
                rstJRoles.ActiveConnection = myDad.myConnection
                rstJRoles.Open("Select * from agJobRoles Order by sJobRole")
                fr.lsbRoles.Items.Clear()
                ' The EOF test guards MoveFirst, so an empty agJobRoles table leaves the list
                ' cleared rather than calling MoveFirst on an empty recordset.
                If Not rstJRoles.EOF Then
                    rstJRoles.MoveFirst()
                    While Not rstJRoles.EOF
                        ' Adds the raw field value of each row, in query order, to the child's
                        ' list.
                        fr.lsbRoles.Items.Add(rstJRoles.Fields.Item("sJobRole").Value)
                        rstJRoles.MoveNext()
                    End While
                End If
                rstJRoles.Close()

                ' splitPage runs only after the role list is filled.
                fr.splitPage(False)

                ' This check uses the child form's Name and the button's name, not this menu's, so
                ' SimpleButton7 follows its own permission entry inside the task screen.
                If CanUserAccessNew(myDad, fr.Name, fr.SimpleButton7.Name, myDad.UserId.ToString, False) Then
                    fr.SimpleButton7.Visible = True
                Else
                    fr.SimpleButton7.Visible = False
                End If

                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

            Else
                SelectNewTabPage(xtcSystem, "CRM Task Admin")
            End If
        End If
        ' Restored on every path, including when access is refused, because the wait cursor is set
        ' before the permission check.
        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens CRM Events; frmInit runs before the form is placed in a tab, while loadGrid runs after
    ''' the tab is selected.
    ''' </summary>
    Private Sub bbiCRMEvents_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCRMEvents.ItemClick
        If CanUserAccess(myDad, Name, bbiCRMEvents.Name, myDad.UserId.ToString, False) = True Then

            If bCRMEvents = False Then
                Dim fr As New frmEvents
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.myMum = Me
                fr.frmInit()
                bCRMEvents = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = "CRM Events"
                myTab.ImageIndex = 9
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab

                ' An empty string is passed to loadGrid on first open.
                fr.loadGrid("")
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

            Else
                SelectNewTabPage(xtcSystem, "CRM Events")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens currency maintenance under whatever caption FormLoad gave bbiCurr for this edition.
    ''' </summary>
    Private Sub bbiCurr_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCurr.ItemClick
        If CanUserAccess(myDad, Name, bbiCurr.Name, myDad.UserId.ToString, False) = True Then

            If bCurr = False Then
                Dim fr As New frmCurrency
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.myMum = Me
                bCurr = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                ' Uses the button caption rather than a fixed string, so the tab text follows the
                ' edition wording chosen in FormLoad.
                myTab.Text = bbiCurr.Caption
                myTab.ImageIndex = 1
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab
                fr.FormStart()
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)


            Else
                SelectNewTabPage(xtcSystem, bbiCurr.Caption)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the tab control disposes the current page along with the screen embedded in
    ''' it; the count check keeps this from running on an empty control.
    ''' </summary>
    Private Sub xtcSystem_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles xtcSystem.DoubleClick
        If xtcSystem.TabPages.Count > 0 Then
            xtcSystem.SelectedTabPage.Dispose()
        End If
    End Sub

    Private Sub lblSys_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSys.Click

    End Sub

    ''' <summary>
    ''' Toggles the ribbon's visibility on each double-click of the label, so two double-clicks
    ''' restore the original state.
    ''' </summary>
    Private Sub lblSys_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSys.DoubleClick
        RibSysMenu.Visible = Not RibSysMenu.Visible

    End Sub

    Private Sub RibSysMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RibSysMenu.Click

    End Sub

    Private Sub RibbonPageGroup3_CaptionButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonPageGroupEventArgs) Handles RibbonPageGroup3.CaptionButtonClick

    End Sub

    ''' <summary>
    ''' Opens the same task editor as CRM Task Admin but on its second inner page with the
    ''' "Customer" flow chart loaded; the tab is still titled "CRM Task Admin" and still guarded by
    ''' bTMaint.
    ''' </summary>
    Private Sub bbiCRMTaskFlowChart_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCRMTaskFlowChart.ItemClick
        Cursor.Current = Cursors.WaitCursor
        If CanUserAccess(myDad, Name, bbiCRMTaskFlowChart.Name, myDad.UserId.ToString, False) = True Then

            ' Shared flag: if the task tab already exists, whichever button opened it, this click
            ' only selects "CRM Task Admin" and does not switch it to the flow-chart page.
            If bTMaint = False Then
                Dim fr As New frmNewTask
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.myMum = Me
                bTMaint = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = "CRM Task Admin"
                myTab.ImageIndex = 8
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab
                fr.action = "add"
                fr.splitPage(False)
                ' Index 1 selects the flow-chart page, where the admin button's handler uses index
                ' 0.
                fr.XtraTabControl1.SelectedTabPageIndex = 1


                fr.btnTaskFind.Visible = False
                fr.txtTaskEdit.Visible = False
                fr.txtTaskEdit.Text = ""
                ' Loads the "Customer" flow chart before the role list is filled.
                fr.getFlowChart("Customer", False)


                Dim rstJRoles As ADODB.Recordset
                rstJRoles = New ADODB.Recordset
                rstJRoles.ActiveConnection = myDad.myConnection
                rstJRoles.Open("Select * from agJobRoles Order by sJobRole")
                fr.lsbRoles.Items.Clear()
                ' Same guard as the admin handler: an empty agJobRoles result skips MoveFirst and
                ' leaves the list empty.
                If Not rstJRoles.EOF Then
                    rstJRoles.MoveFirst()
                    While Not rstJRoles.EOF
                        fr.lsbRoles.Items.Add(rstJRoles.Fields.Item("sJobRole").Value)
                        rstJRoles.MoveNext()
                    End While
                End If
                rstJRoles.Close()
                fr.splitPage(False)
                ' Visibility of SimpleButton7 follows the child form's own permission entry, as in
                ' the admin handler.
                If CanUserAccessNew(myDad, fr.Name, fr.SimpleButton7.Name, myDad.UserId.ToString, False) Then
                    fr.SimpleButton7.Visible = True
                Else
                    fr.SimpleButton7.Visible = False
                End If

                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

            Else
                SelectNewTabPage(xtcSystem, "CRM Task Admin")
            End If
        End If
        ' Cursor is reset whether or not the user passed the permission check.
        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens Company Information; unlike most handlers, the form loads its data before being placed
    ''' in the tab, and the page is added to xtcSystem before the form is added to the page.
    ''' </summary>
    Private Sub bbiInvLookup_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiInvLookup.ItemClick
        Cursor.Current = Cursors.WaitCursor
        If CanUserAccess(myDad, Name, bbiInvLookup.Name, myDad.UserId.ToString, False) = True Then


            If bIMaint = False Then
                Dim fr As New frmCompanyInfo
                Dim TabA As New DevExpress.XtraTab.XtraTabPage
                ' The flag is set before any loading, so a second click during load already takes
                ' the select-existing branch.
                bIMaint = True

                TabA.Text = "Company Information"
                TabA.ImageIndex = 12
                fr.myDad = myDad
                fr.myMum = Me
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                ' loadCompanyInfo needs myDad and myMum, which are assigned just above.
                fr.loadCompanyInfo()
                ' The extra tabs load only when the edition is neither help-desk nor CRM;
                ' otherwise the second and third pages are disposed and the header hidden, leaving
                ' a single headerless page.
                If cnstbHelpDeskVer = False And cnstbCRMVer = False Then
                    fr.loadTabs()

                Else
                    fr.XtraTabPage2.Dispose()
                    fr.XtraTabPage3.Dispose()
                    fr.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False

                End If
                xtcSystem.TabPages.Add(TabA)

                TabA.Controls.Add(fr)
                xtcSystem.SelectedTabPage = TabA
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", TabA.Text, myDad)
            Else
                ' Must match the "Company Information" caption set above.
                SelectNewTabPage(xtcSystem, "Company Information")
            End If
        End If
        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens Report Admin, filling its report grids, combos and division grid before the form is
    ''' placed in its tab, all under a wait cursor.
    ''' </summary>
    Private Sub bbiReportAdmin_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiReportAdmin.ItemClick
        Cursor.Current = Cursors.WaitCursor
        If CanUserAccess(myDad, Name, bbiReportAdmin.Name, myDad.UserId.ToString, False) = True Then

            If bRMaint = False Then
                Dim rowIndex As Integer = 0
                Dim fr As New frmIntakeAnalysisAdmin

                Dim myTab As New DevExpress.XtraTab.XtraTabPage

                bRMaint = True
                myTab.Text = "Report Admin"
                myTab.ImageIndex = 7
                fr.myDad = myDad
                fr.myMum = Me
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                ' The report grids are populated with argument 0 before the combos and division
                ' grid.
                fr.popReportGrids(0)
                fr.popCombos()
                fr.popDivisionGrid()


                xtcSystem.TabPages.Add(myTab)
                myTab.Controls.Add(fr)
                xtcSystem.SelectedTabPage = myTab
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

            Else
                SelectNewTabPage(xtcSystem, "Report Admin")
            End If
        End If
        ' Cursor is reset on every path through the handler.
        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens frmCustTypes under the bbiDivisions caption, so the tab title and lookup key both
    ''' follow that button's text.
    ''' </summary>
    Private Sub bbiDivisions_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiDivisions.ItemClick
        If CanUserAccess(myDad, Name, bbiDivisions.Name, myDad.UserId.ToString, False) = True Then

            If bDiv = False Then
                Dim fr As New frmCustTypes
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.myMum = Me
                bDiv = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = bbiDivisions.Caption
                myTab.ImageIndex = 11
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab
                fr.FormStart()
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

            Else
                SelectNewTabPage(xtcSystem, bbiDivisions.Caption)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Sales Outlets, titling and later locating the tab by the bbiSalesOutlets caption.
    ''' </summary>
    Private Sub bbiSalesOutlets_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSalesOutlets.ItemClick
        If CanUserAccess(myDad, Name, bbiSalesOutlets.Name, myDad.UserId.ToString, False) = True Then

            If bOutlet = False Then
                Dim fr As New frmSalesOutlets
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.myMum = Me
                bOutlet = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = bbiSalesOutlets.Caption
                myTab.ImageIndex = 10
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab
                fr.FormStart()
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

            Else
                SelectNewTabPage(xtcSystem, bbiSalesOutlets.Caption)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the SQL tool; its start-up method is FormLoad rather than FormStart.
    ''' </summary>
    Private Sub bbiSQLTool_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSQLTool.ItemClick
        If CanUserAccess(myDad, Name, bbiSQLTool.Name, myDad.UserId.ToString, False) = True Then

            If bSQLTool = False Then
                Dim fr As New frmSQLTool
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.myMum = Me
                bSQLTool = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = bbiSQLTool.Caption
                myTab.ImageIndex = 14
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab
                fr.FormLoad()
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

            Else
                SelectNewTabPage(xtcSystem, bbiSQLTool.Caption)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Sales Order Maintenance. This is the only handler that passes True as the final
    ''' CanUserAccess argument; every other call here passes False.
    ''' </summary>
    Private Sub bbiSalesOrdMaint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSalesOrdMaint.ItemClick
        If CanUserAccess(myDad, Name, bbiSalesOrdMaint.Name, myDad.UserId.ToString, True) = True Then

            If bSOMaint = False Then
                Dim fr As New frmSalesOrdsMaint
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.myMum = Me
                bSOMaint = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = bbiSalesOrdMaint.Caption
                ' Shares image index 7 with the Report Admin tab.
                myTab.ImageIndex = 7
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab
                fr.FormStart()
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

            Else
                SelectNewTabPage(xtcSystem, bbiSalesOrdMaint.Caption)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the users-in-screens view, guarded by bUsersInScreens and keyed by the button caption.
    ''' </summary>
    Private Sub bbiUserInScreens_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiUserInScreens.ItemClick
        If CanUserAccess(myDad, Name, bbiUserInScreens.Name, myDad.UserId.ToString, False) = True Then

            If bUsersInScreens = False Then
                Dim fr As New frmUserInScreens
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.mymum = Me
                bUsersInScreens = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = bbiUserInScreens.Caption
                myTab.ImageIndex = 15
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab
                fr.FormStart()
                fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

            Else
                SelectNewTabPage(xtcSystem, bbiUserInScreens.Caption)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the licence constant before the permission check: without cnstPDAAccess the user gets
    ''' an information message and CanUserAccess is never called.
    ''' </summary>
    Private Sub bbiPDASetup_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPDASetup.ItemClick
        If cnstPDAAccess = True Then
            If CanUserAccess(myDad, Name, bbiPDASetup.Name, myDad.UserId.ToString, False) = True Then

                If bPDA = False Then
                    Dim fr As New frmPDASetup
                    fr.TopLevel = False
                    fr.Dock = DockStyle.Fill
                    fr.Visible = True
                    fr.myDad = myDad
                    fr.myMum = Me
                    bPDA = True

                    Dim myTab As New DevExpress.XtraTab.XtraTabPage
                    myTab.Controls.Add(fr)
                    myTab.Text = bbiPDASetup.Caption
                    ' Uses image index 16, the same as the web-setup tab.
                    myTab.ImageIndex = 16
                    xtcSystem.TabPages.Add(myTab)
                    xtcSystem.SelectedTabPage = myTab
                    fr.FormStart()
                    fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

                Else
                    SelectNewTabPage(xtcSystem, bbiPDASetup.Caption)
                End If
            End If
        Else
            cMsgBoxOK("Ok", "You currently do not have a valid system key setup to use the PDA sections of the system. Please contact support for further information.", "Information", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Same structure as PDA setup, gated by cnstWEBAccess, with its own licence message when that
    ''' constant is False.
    ''' </summary>
    Private Sub bbiWebSetup_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiWebSetup.ItemClick
        If cnstWEBAccess = True Then
            If CanUserAccess(myDad, Name, bbiWebSetup.Name, myDad.UserId.ToString, False) = True Then

                If bWEB = False Then
                    Dim fr As New frmWebOrdSetup
                    fr.TopLevel = False
                    fr.Dock = DockStyle.Fill
                    fr.Visible = True
                    fr.myDad = myDad
                    fr.myMum = Me
                    bWEB = True

                    Dim myTab As New DevExpress.XtraTab.XtraTabPage
                    myTab.Controls.Add(fr)
                    myTab.Text = bbiWebSetup.Caption
                    myTab.ImageIndex = 16
                    xtcSystem.TabPages.Add(myTab)
                    xtcSystem.SelectedTabPage = myTab
                    fr.FormStart()
                    fr.Tag = LogUserScreen(myDad.UserId, "System Options", myTab.Text, myDad)

                Else
                    SelectNewTabPage(xtcSystem, bbiWebSetup.Caption)
                End If
            End If
        Else
            cMsgBoxOK("Ok", "You currently do not have a valid system key setup to use the Bellerophon LIVE section of the system. Please contact support for further information.", "Information", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Opens System Modules; it is the one screen logged under "System Keys" instead of "System
    ''' Options".
    ''' </summary>
    Private Sub bbiSysModules_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSysModules.ItemClick

        If CanUserAccess(myDad, Name, bbiSysModules.Name, myDad.UserId.ToString, False) = True Then

            If bSysMods = False Then
                Dim fr As New frmSystemModules
                fr.TopLevel = False
                fr.Dock = DockStyle.Fill
                fr.Visible = True
                fr.myDad = myDad
                fr.myMum = Me
                bSysMods = True

                Dim myTab As New DevExpress.XtraTab.XtraTabPage
                myTab.Controls.Add(fr)
                myTab.Text = bbiSysModules.Caption
                myTab.ImageIndex = 17
                xtcSystem.TabPages.Add(myTab)
                xtcSystem.SelectedTabPage = myTab
                fr.FormStart()
                fr.Tag = LogUserScreen(myDad.UserId, "System Keys", myTab.Text, myDad)

            Else
                ' Must match the tab text taken from bbiSysModules.Caption above.
                SelectNewTabPage(xtcSystem, bbiSysModules.Caption)
            End If
        End If

    End Sub
End Class
