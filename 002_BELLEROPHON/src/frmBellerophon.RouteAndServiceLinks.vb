' Opens the screens behind the navigation bar's route, goods-in, analysis, IT helpdesk,
' customer-services and report links, each hosted as a child form inside a new page of the main
' tab control xtcMain. The handlers share one pattern: some first check access with
' CanUserAccessNew using the clicked link's name, then a Boolean field of this form records
' whether that screen is already open, and the handler either builds the form and its tab or
' switches to the existing tab with SelectNewTabPage by its caption. Building a screen means
' making the form non-top-level and docked, giving it references back to this form, setting the
' flag, adding and selecting the tab, calling the screen's start routine and, for most screens,
' keeping the LogUserScreen result in the form's Tag. Within this file the only flag cleared again
' is bGeograph, through the Disposed handler attached to the map form.
Imports BELLEROPHON.s3GBCode
Imports System.Object
Imports System.Data.SqlClient
Imports DevExpress.XtraTab
Partial Public Class frmBellerophon

    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "DECLARES"


    'ADD TO INFORM SUBVIEWs ABOUT THEIR PERMISSIONS.

#End Region

    ''' <summary>
    ''' Opens Route Schedules once per open tab; later clicks go back to the existing tab while
    ''' bSched stays True.
    ''' </summary>
    Private Sub nbiRouteSched_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiRouteSched.LinkClicked
        Dim frmDispSchedule As frmDispSched

        ' sender is typed Object, so sender.name is late-bound and resolved at run time; the
        ' clicked link must expose a Name member or this call fails before CanUserAccessNew runs.
        If CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) Then
            ' bSched records that the Route Schedules tab exists, so a second click reuses it
            ' instead of building a duplicate form and tab.
            If bSched = False Then

                frmDispSchedule = New frmDispSched
                Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
                ' A Form can only be added to another control's Controls collection once TopLevel
                ' is False; WinForms throws otherwise, so this must come before the Controls.Add
                ' below.
                frmDispSchedule.TopLevel = False
                frmDispSchedule.Dock = DockStyle.Fill
                frmDispSchedule.Visible = True
                ' myDad, mymum and MainForm all receive this same form, so the child screen can
                ' reach the main form through any of them.
                frmDispSchedule.myDad = Me
                frmDispSchedule.mymum = Me
                frmDispSchedule.MainForm = Me

                ' The flag is set before the tab is added, so if a later step throws, the flag
                ' stays True and further clicks go to SelectNewTabPage rather than building a new
                ' screen.
                bSched = True
                myNewTab.Controls.Add(frmDispSchedule)
                myNewTab.Text = "Route Schedules"
                ' ImageIndex picks the tab icon by its position in the tab control's image list.
                myNewTab.ImageIndex = 49
                Me.xtcMain.TabPages.Add(myNewTab)
                Me.xtcMain.SelectedTabPage = myNewTab
                ' FormStart runs after the tab is added and selected, so the child starts up while
                ' already hosted and visible.
                frmDispSchedule.FormStart()

                ' LogUserScreen receives the user, the caption of the nav bar group active at the
                ' moment of the click and the tab caption; its return value is kept in the child
                ' form's Tag.
                frmDispSchedule.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)

            Else
                ' This caption must match myNewTab.Text above exactly, because it is the only
                ' thing SelectNewTabPage is given to find the tab; renaming one without the other
                ' leaves the link unable to reach the open tab.
                SelectNewTabPage(xtcMain, "Route Schedules")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same open-or-switch pattern as Route Schedules, guarded by bAssignOrd.
    ''' </summary>
    Private Sub nbiAssignOrdsRoutes_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiAssignOrdsRoutes.LinkClicked
        Dim frmDispAssignOrds As frmDispAssignOrders

        If CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) Then
            If bAssignOrd = False Then

                Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
                frmDispAssignOrds = New frmDispAssignOrders
                frmDispAssignOrds.TopLevel = False
                frmDispAssignOrds.Dock = DockStyle.Fill
                frmDispAssignOrds.Visible = True
                frmDispAssignOrds.myDad = Me
                frmDispAssignOrds.mymum = Me
                frmDispAssignOrds.MainForm = Me


                ' Unlike most handlers here, nothing is called on this child after its tab is
                ' added and its Tag is not set, so the form shows whatever its own load code
                ' prepares.
                bAssignOrd = True
                myNewTab.Controls.Add(frmDispAssignOrds)
                myNewTab.Text = "Assign Orders to Routes"
                myNewTab.ImageIndex = 51
                Me.xtcMain.TabPages.Add(myNewTab)
                Me.xtcMain.SelectedTabPage = myNewTab

            Else
                SelectNewTabPage(xtcMain, "Assign Orders to Routes")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Goods In and Delivery Notes both host a frmGoodsIn but under separate flags, blGoodsIn and
    ''' bDelNotes, so both tabs can be open at once as two independent instances.
    ''' </summary>
    Private Sub nbiGoodsIn_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiGoodsIn.LinkClicked
        Dim frmDispGoodsIn As frmGoodsIn
        Dim myNewTab As DevExpress.XtraTab.XtraTabPage

        If CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) Then
            If blGoodsIn = False Then

                myNewTab = New DevExpress.XtraTab.XtraTabPage
                frmDispGoodsIn = New frmGoodsIn
                frmDispGoodsIn.TopLevel = False
                frmDispGoodsIn.Dock = DockStyle.Fill
                frmDispGoodsIn.Visible = True
                ' This form gets myDad and mymum only; no MainForm is assigned.
                frmDispGoodsIn.myDad = Me
                frmDispGoodsIn.mymum = Me


                blGoodsIn = True
                myNewTab.Controls.Add(frmDispGoodsIn)
                myNewTab.Text = "Goods In"
                myNewTab.ImageIndex = 8
                xtcMain.TabPages.Add(myNewTab)
                xtcMain.SelectedTabPage = myNewTab
                ' The refresh button is clicked before frmStart, so the form's refresh handler
                ' runs first and frmStart then works on the refreshed state.
                frmDispGoodsIn.btnRefresh.PerformClick()
                frmDispGoodsIn.frmStart()
            Else
                SelectNewTabPage(xtcMain, "Goods In")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens Factory Order Line Collation under the bFOCOLL1 flag, following the same build order
    ''' as Route Schedules.
    ''' </summary>
    Private Sub nbiFactOrdColl_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiFactOrdColl.LinkClicked
        Dim frmDispBoxColl1 As frmBoxColl

        If CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) Then
            If bFOCOLL1 = False Then

                Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
                frmDispBoxColl1 = New frmBoxColl
                frmDispBoxColl1.TopLevel = False
                frmDispBoxColl1.Dock = DockStyle.Fill
                frmDispBoxColl1.Visible = True
                frmDispBoxColl1.myDad = Me
                frmDispBoxColl1.myMum = Me

                bFOCOLL1 = True
                myNewTab.Controls.Add(frmDispBoxColl1)
                myNewTab.Text = "Factory Order Line Collation"
                myNewTab.ImageIndex = 53
                xtcMain.TabPages.Add(myNewTab)
                xtcMain.SelectedTabPage = myNewTab
                ' FormStart runs after the tab is selected and before the Tag is set, matching the
                ' Route Schedules order.
                frmDispBoxColl1.FormStart()
                frmDispBoxColl1.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "Factory Order Line Collation")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the combined deliveries, to-follows and collection notes screen under bDispNote.
    ''' </summary>
    Private Sub nbiDelColNotes_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiDelColNotes.LinkClicked
        Dim frmDispNote As frmDispNotes

        If CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) Then
            If bDispNote = False Then
                Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
                frmDispNote = New frmDispNotes
                frmDispNote.TopLevel = False
                frmDispNote.Dock = DockStyle.Fill
                frmDispNote.Visible = True
                frmDispNote.myDad = Me
                frmDispNote.mymum = Me
                frmDispNote.MainForm = Me

                bDispNote = True
                myNewTab.Controls.Add(frmDispNote)
                ' This long caption is repeated in the SelectNewTabPage call below; both must stay
                ' identical, slash included.
                myNewTab.Text = "Deliveries/To Follows and Collection Notes"
                myNewTab.ImageIndex = 50
                xtcMain.TabPages.Add(myNewTab)
                xtcMain.SelectedTabPage = myNewTab
                frmDispNote.FormStart()
                frmDispNote.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "Deliveries/To Follows and Collection Notes")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Intake Analysis passes False as the fifth argument of CanUserAccessNew, where the other
    ''' checks in this file pass True.
    ''' </summary>
    Private Sub nbiIntakeAna_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiIntakeAna.LinkClicked
        Dim frmShowIntakeAnalysis As frmIntakeAnalysis
        Dim myAnalysisMenu As myAnalysisMenu

        If CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, False, False) Then
            If Me.bIntakeAna = False Then

                ' The period is calculated, the combos filled and the display button clicked all
                ' before the form is placed in a tab, so the chart is produced while the form is
                ' not yet parented to myNewTab.
                frmShowIntakeAnalysis = New frmIntakeAnalysis
                Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
                frmShowIntakeAnalysis.TopLevel = False
                frmShowIntakeAnalysis.Visible = True
                frmShowIntakeAnalysis.Dock = DockStyle.Fill

                frmShowIntakeAnalysis.myDad = Me
                frmShowIntakeAnalysis.myMum = Me


                'CALC THE ACCOUNTING PERIOD.
                frmShowIntakeAnalysis.CalcPeriodNo()

                'POPULATE THE PERIOD LIST.

                frmShowIntakeAnalysis.popCombos()
                'CLICK THE 'DISPLAY' BUTTON TO TRIGGER THE CHART.
                frmShowIntakeAnalysis.SimpleButton1.PerformClick()
                bIntakeAna = True
                myNewTab.Controls.Add(frmShowIntakeAnalysis)
                myNewTab.Text = "Intake Analysis"
                ' cnstMainTabPageOn takes the caption of the analysis tab being opened; in this
                ' file only the analysis screens set it.
                cnstMainTabPageOn = myNewTab.Text
                'SET eyeBALL ICON.
                myNewTab.ImageIndex = 21
                xtcMain.TabPages.Add(myNewTab)
                xtcMain.SelectedTabPage = myNewTab

                ' A myAnalysisMenu is created and started here, then hosted inside the analysis
                ' form's XtraTabPage2 rather than in its own main tab.
                myAnalysisMenu = New myAnalysisMenu
                myAnalysisMenu.myDad = Me
                myAnalysisMenu.myMum = Me
                myAnalysisMenu.formStart()
                ' XtraTabPage2 is emptied first so the menu replaces whatever that page held
                ' instead of sitting beside it.
                frmShowIntakeAnalysis.XtraTabPage2.Controls.Clear()
                ' TopLevel must be False before the menu form is added to the page's Controls, for
                ' the same reason as the outer forms.
                myAnalysisMenu.TopLevel = False
                myAnalysisMenu.Visible = True
                frmShowIntakeAnalysis.XtraTabPage2.Controls.Add(myAnalysisMenu)
                myAnalysisMenu.Dock = DockStyle.Fill
                ' Selecting XtraTabPage2 makes the menu the inner page shown when the tab first
                ' appears.
                frmShowIntakeAnalysis.XtraTabControl1.SelectedTabPage = frmShowIntakeAnalysis.XtraTabPage2

                ' The inner tab headers and the form Text depend on cnstSERVERNAME: the exact
                ' value SQLSERVER shows the headers and sets the Text to frmIntakeAnalysis, any
                ' other value hides them and blanks the Text; the comparison is case-sensitive
                ' under the default Option Compare Binary.
                If cnstSERVERNAME <> "SQLSERVER" Then
                    frmShowIntakeAnalysis.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
                    frmShowIntakeAnalysis.Text = ""
                Else
                    frmShowIntakeAnalysis.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.True
                    frmShowIntakeAnalysis.Text = "frmIntakeAnalysis"
                End If

                frmShowIntakeAnalysis.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "Intake Analysis")

            End If
        End If


    End Sub

    ''' <summary>
    ''' Opens Sales Analysis under bSalesAna; no part of its setup is nested inside another form.
    ''' </summary>
    Private Sub nbiSalesAna_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiSalesAna.LinkClicked

        Dim frmShowSalesAnalysis As frmSalesAnalysis

        If CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) Then
            If bSalesAna = False Then

                frmShowSalesAnalysis = New frmSalesAnalysis
                Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
                frmShowSalesAnalysis.TopLevel = False
                frmShowSalesAnalysis.Visible = True
                frmShowSalesAnalysis.Dock = DockStyle.Fill
                frmShowSalesAnalysis.myDad = Me
                frmShowSalesAnalysis.myMum = Me
                bSalesAna = True
                myNewTab.Controls.Add(frmShowSalesAnalysis)
                myNewTab.Text = "Sales Analysis"
                cnstMainTabPageOn = myNewTab.Text
                myNewTab.ImageIndex = 16
                ' frmStart runs before the tab is added, unlike the route screens, so the form
                ' starts up while it is not yet hosted in xtcMain.
                frmShowSalesAnalysis.frmStart()
                xtcMain.TabPages.Add(myNewTab)
                xtcMain.SelectedTabPage = myNewTab
                frmShowSalesAnalysis.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "Sales Analysis")
            End If
        End If


    End Sub

    ''' <summary>
    ''' Opens Geographical Analysis; this is the only screen in the file whose open flag is reset by
    ''' code shown here.
    ''' </summary>
    Private Sub nbiGeographAna_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiGeographAna.LinkClicked
        Dim frmShowGeographical As frmMapAnal

        If CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) Then
            If bGeograph = False Then

                frmShowGeographical = New frmMapAnal
                Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
                bGeograph = True
                ' The Disposed handler is attached straight after creation, so whenever this
                ' instance is disposed the flag goes back to False and the next click builds a
                ' fresh screen.
                AddHandler frmShowGeographical.Disposed, AddressOf frmMapAnal_Disposed

                frmShowGeographical.TopLevel = False
                frmShowGeographical.Visible = True
                frmShowGeographical.Dock = DockStyle.Fill
                frmShowGeographical.myDad = Me
                frmShowGeographical.myMum = Me
                myNewTab.Controls.Add(frmShowGeographical)
                myNewTab.Text = "Geographical Analysis"
                cnstMainTabPageOn = myNewTab.Text
                myNewTab.ImageIndex = 18
                xtcMain.TabPages.Add(myNewTab)
                xtcMain.SelectedTabPage = myNewTab
                ' No start routine is called on this form, so its contents come from its own load
                ' code.
                frmShowGeographical.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "Geographical Analysis")
            End If
        End If


    End Sub

    ''' <summary>
    ''' frmMapAnal cannot reach bGeograph, so the flag is cleared here when its tab closes and the
    ''' link can open the screen again.
    ''' </summary>
    Private Sub frmMapAnal_Disposed(ByVal sender As Object, ByVal e As System.EventArgs)
        bGeograph = False
    End Sub

    Private Sub nbiSalesPerf_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiSalesPerf.LinkClicked
    End Sub
    ''' <summary>
    ''' The flag is tested here. A click while the tab is open switches to the existing
    ''' Performance Targets tab.
    ''' </summary>
    Private Sub nbiPerfTargets_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiPerfTargets.LinkClicked
        ' frmPerfTarg is the tab's content and a frmTargets is nested inside its XtraTabPage2, so
        ' one tab holds two forms.
        Dim frmPerformanceTargetsgui As frmPerfTarg
        Dim frmInputPerfTargets As frmTargets

        If CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) Then
            If bPerfTarg = False Then

                frmPerformanceTargetsgui = New frmPerfTarg
                Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
                frmPerformanceTargetsgui.TopLevel = False
                frmPerformanceTargetsgui.Visible = True
                ' bPerfTarg is set True here and tested above.
                bPerfTarg = True
                frmPerformanceTargetsgui.Dock = DockStyle.Fill
                myNewTab.Controls.Add(frmPerformanceTargetsgui)
                myNewTab.Text = "Performance Targets"
                cnstMainTabPageOn = myNewTab.Text
                myNewTab.ImageIndex = 20
                frmPerformanceTargetsgui.myDad = Me
                ' FrmStart on the outer form runs before the tab is added and before the nested
                ' form exists.
                frmPerformanceTargetsgui.FrmStart()
                xtcMain.TabPages.Add(myNewTab)
                xtcMain.SelectedTabPage = myNewTab
                ' The nested form is built only after the outer tab is added and selected, and it
                ' gets its own myDad and myMum.
                frmInputPerfTargets = New frmTargets
                frmInputPerfTargets.TopLevel = False
                frmInputPerfTargets.Visible = True
                frmInputPerfTargets.Dock = DockStyle.Fill
                frmInputPerfTargets.myDad = Me
                frmInputPerfTargets.myMum = Me
                frmInputPerfTargets.FrmStart()
                ' XtraTabPage2 is cleared before frmTargets is added so the page holds only this
                ' new instance.
                frmPerformanceTargetsgui.XtraTabPage2.Controls.Clear()
                frmPerformanceTargetsgui.XtraTabPage2.Controls.Add(frmInputPerfTargets)
                frmPerformanceTargetsgui.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
                ' Each form gets its own LogUserScreen result, so opening this screen makes two
                ' calls with the same group and caption.
                frmInputPerfTargets.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "Performance Targets")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens Analysis Relationships under bAnaRel, starting the form before its tab is added, as
    ''' Sales Analysis does.
    ''' </summary>
    Private Sub nbiAnaRelations_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiAnaRelations.LinkClicked
        Dim frmRelation As frmRelate

        If CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) Then
            If bAnaRel = False Then
                frmRelation = New frmRelate
                Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
                frmRelation.TopLevel = False
                frmRelation.Visible = True
                bAnaRel = True
                frmRelation.Dock = DockStyle.Fill
                frmRelation.myDad = Me
                frmRelation.myMum = Me
                myNewTab.Controls.Add(frmRelation)
                myNewTab.Text = "Analysis Relationships"
                cnstMainTabPageOn = myNewTab.Text
                myNewTab.ImageIndex = 19
                frmRelation.frmStart()
                xtcMain.TabPages.Add(myNewTab)
                xtcMain.SelectedTabPage = myNewTab
                frmRelation.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "Analysis Relationships")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The IT helpdesk and customer services links open without a CanUserAccessNew check; only
    ''' their open flag is tested.
    ''' </summary>
    Sub nbiITHelp_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiITHelp.LinkClicked

        If bHelpDesk = False Then

            Dim myHelpDesk As frmHelpdesk
            myHelpDesk = New frmHelpdesk
            Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
            myHelpDesk.TopLevel = False
            myHelpDesk.Dock = DockStyle.Fill
            myHelpDesk.Visible = True
            myHelpDesk.myDad = Me
            myHelpDesk.myMum = Me
            ' The helpdesk instance is also kept in this form's myBrother field, which outlives
            ' this handler; the IT scheduler and two customer services screens below do the same
            ' with their own fields.
            myBrother = myHelpDesk

            myHelpDesk.MainForm = Me
            bHelpDesk = True
            myNewTab.Controls.Add(myHelpDesk)
            myNewTab.Text = "I.T. HelpDesk"
            myNewTab.ImageIndex = 13

            xtcMain.TabPages.Add(myNewTab)
            xtcMain.SelectedTabPage = myNewTab
            myHelpDesk.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
        Else
            SelectNewTabPage(xtcMain, "I.T. HelpDesk")
        End If

    End Sub

    ''' <summary>
    ''' Opens IT HelpDesk Maintenance under bITMaint, with ITmainStart as its start routine.
    ''' </summary>
    Private Sub nbiITHelpMaint_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiITHelpMaint.LinkClicked
        Dim frmITMaintenance As frmITMaint

        If bITMaint = False Then

            frmITMaintenance = New frmITMaint
            Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
            frmITMaintenance.TopLevel = False
            frmITMaintenance.Dock = DockStyle.Fill
            frmITMaintenance.Visible = True
            frmITMaintenance.myDad = Me
            frmITMaintenance.myMum = Me


            frmITMaintenance.MainForm = Me
            bITMaint = True
            myNewTab.Controls.Add(frmITMaintenance)
            myNewTab.Text = "I.T. HelpDesk Maintenance"
            myNewTab.ImageIndex = 14
            xtcMain.TabPages.Add(myNewTab)
            xtcMain.SelectedTabPage = myNewTab
            ' ITmainStart runs once the tab is added and selected, before the Tag is set.
            frmITMaintenance.ITmainStart()
            frmITMaintenance.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
        Else
            SelectNewTabPage(xtcMain, "I.T. HelpDesk Maintenance")
        End If

    End Sub

    ''' <summary>
    ''' Opens the IT HelpDesk Scheduler under bITSched; InitSched is its start routine.
    ''' </summary>
    Private Sub nbiITHelpSched_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiITHelpSched.LinkClicked
        Dim frmITScheduler As frmITSched

        If bITSched = False Then

            frmITScheduler = New frmITSched
            Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
            frmITScheduler.TopLevel = False
            frmITScheduler.Dock = DockStyle.Fill
            frmITScheduler.Visible = True
            frmITScheduler.myDad = Me
            frmITScheduler.myMum = Me

            ' myBrotherSched keeps this scheduler instance on the main form after the handler
            ' returns.
            myBrotherSched = frmITScheduler
            frmITScheduler.MainForm = Me
            bITSched = True
            myNewTab.Controls.Add(frmITScheduler)
            myNewTab.Text = "I.T. HelpDesk Scheduler"
            ' ImageIndex 9 is also used by the Customer Services Log Scheduler and
            ' Expected/Overdue Deliveries tabs, so these tabs share an icon.
            myNewTab.ImageIndex = 9
            xtcMain.TabPages.Add(myNewTab)
            xtcMain.SelectedTabPage = myNewTab
            frmITScheduler.InitSched()
            frmITScheduler.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
        Else
            SelectNewTabPage(xtcMain, "I.T. HelpDesk Scheduler")
        End If

    End Sub

    ''' <summary>
    ''' Opens IT HelpDesk Management under bITmanage, with ITmanageStart as its start routine.
    ''' </summary>
    Private Sub nbiITHelpManage_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiITHelpManage.LinkClicked
        Dim frmITManage As frmITmanage

        If bITmanage = False Then

            Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
            frmITManage = New frmITmanage
            frmITManage.TopLevel = False
            frmITManage.Dock = DockStyle.Fill
            frmITManage.Visible = True
            frmITManage.myDad = Me
            frmITManage.myMum = Me

            frmITManage.MainForm = Me
            bITmanage = True
            myNewTab.Controls.Add(frmITManage)
            myNewTab.Text = "I.T. HelpDesk Management"
            ' ImageIndex 12 is shared with the Customer Services Log Management tab.
            myNewTab.ImageIndex = 12
            xtcMain.TabPages.Add(myNewTab)
            xtcMain.SelectedTabPage = myNewTab
            frmITManage.ITmanageStart()

            frmITManage.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
        Else
            SelectNewTabPage(xtcMain, "I.T. HelpDesk Management")
        End If

    End Sub

    ''' <summary>
    ''' Opens the Customer Services Log under bCustServLog, without an access check.
    ''' </summary>
    Sub nbiCustServLog_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCustServLog.LinkClicked
        Dim frmCustServlog As frmCustServLog

        If bCustServLog = False Then

            Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
            frmCustServlog = New frmCustServLog
            frmCustServlog.TopLevel = False
            frmCustServlog.Dock = DockStyle.Fill
            frmCustServlog.Visible = True
            frmCustServlog.myDad = Me
            frmCustServlog.myMum = Me

            ' myBrotherCustServ keeps this log instance on the main form after the handler
            ' returns.
            myBrotherCustServ = frmCustServlog
            frmCustServlog.MainForm = Me
            bCustServLog = True
            myNewTab.Controls.Add(frmCustServlog)
            myNewTab.Text = "Customer Services Log"
            myNewTab.ImageIndex = 10

            xtcMain.TabPages.Add(myNewTab)
            xtcMain.SelectedTabPage = myNewTab
            frmCustServlog.FormStart()

            frmCustServlog.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
        Else
            SelectNewTabPage(xtcMain, "Customer Services Log")
        End If

    End Sub

    ''' <summary>
    ''' Opens Customer Services Log Maintenance under bCustServMaint, following the IT maintenance
    ''' pattern with FormStart as its start routine.
    ''' </summary>
    Private Sub nbiCustServLogMaint_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCustServLogMaint.LinkClicked
        Dim frmCSMaintenance As frmCustServMaint

        If bCustServMaint = False Then

            frmCSMaintenance = New frmCustServMaint
            Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
            frmCSMaintenance.TopLevel = False
            frmCSMaintenance.Dock = DockStyle.Fill
            frmCSMaintenance.Visible = True
            frmCSMaintenance.myDad = Me
            frmCSMaintenance.myMum = Me


            frmCSMaintenance.MainForm = Me
            bCustServMaint = True
            myNewTab.Controls.Add(frmCSMaintenance)
            myNewTab.Text = "Customer Services Log Maintenance"
            myNewTab.ImageIndex = 11
            xtcMain.TabPages.Add(myNewTab)
            xtcMain.SelectedTabPage = myNewTab
            frmCSMaintenance.FormStart()
            frmCSMaintenance.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
        Else
            SelectNewTabPage(xtcMain, "Customer Services Log Maintenance")
        End If

    End Sub

    ''' <summary>
    ''' Opens the Customer Services Log Scheduler under bCustServSched, mirroring the IT scheduler
    ''' handler.
    ''' </summary>
    Private Sub nbiCustServLogSched_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCustServLogSched.LinkClicked
        Dim frmCustServScheduler As frmCustServSched

        If bCustServSched = False Then

            frmCustServScheduler = New frmCustServSched
            Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
            frmCustServScheduler.TopLevel = False
            frmCustServScheduler.Dock = DockStyle.Fill
            frmCustServScheduler.Visible = True
            frmCustServScheduler.myDad = Me
            frmCustServScheduler.myMum = Me

            ' myBrotherCustServSched keeps this scheduler instance on the main form, separate from
            ' myBrotherSched.
            myBrotherCustServSched = frmCustServScheduler
            frmCustServScheduler.MainForm = Me
            bCustServSched = True
            myNewTab.Controls.Add(frmCustServScheduler)
            myNewTab.Text = "Customer Services Log Scheduler"
            myNewTab.ImageIndex = 9
            xtcMain.TabPages.Add(myNewTab)
            xtcMain.SelectedTabPage = myNewTab
            frmCustServScheduler.InitSched()
            frmCustServScheduler.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
        Else
            SelectNewTabPage(xtcMain, "Customer Services Log Scheduler")
        End If

    End Sub

    ''' <summary>
    ''' Opens Customer Services Log Management under bCustServManage, with FormStart called after
    ''' the tab is selected.
    ''' </summary>
    Private Sub nbiCustServManage_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCustServManage.LinkClicked
        Dim frmCustServMan As frmCustServManage

        If bCustServManage = False Then

            frmCustServMan = New frmCustServManage
            Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
            frmCustServMan.TopLevel = False
            frmCustServMan.Dock = DockStyle.Fill
            frmCustServMan.Visible = True
            frmCustServMan.myDad = Me
            frmCustServMan.myMum = Me

            frmCustServMan.MainForm = Me

            bCustServManage = True
            myNewTab.Controls.Add(frmCustServMan)
            myNewTab.Text = "Customer Services Log Management"
            myNewTab.ImageIndex = 12
            xtcMain.TabPages.Add(myNewTab)
            xtcMain.SelectedTabPage = myNewTab
            frmCustServMan.FormStart()

            frmCustServMan.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
        Else
            SelectNewTabPage(xtcMain, "Customer Services Log Management")
        End If

    End Sub

    ''' <summary>
    ''' Builds a second, separate frmGoodsIn under its own flag and caption, with the same
    ''' refresh-then-start order as Goods In followed by a LogUserScreen entry.
    ''' </summary>
    Private Sub nbiDelNotes_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiDelNotes.LinkClicked
        Dim frmDeliveryNotes As frmGoodsIn

        If CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) Then
            If bDelNotes = False Then
                Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
                frmDeliveryNotes = New frmGoodsIn
                frmDeliveryNotes.TopLevel = False
                frmDeliveryNotes.Dock = DockStyle.Fill
                frmDeliveryNotes.Visible = True
                frmDeliveryNotes.myDad = Me
                frmDeliveryNotes.mymum = Me


                bDelNotes = True
                myNewTab.Controls.Add(frmDeliveryNotes)
                myNewTab.Text = "Delivery Notes"
                myNewTab.ImageIndex = 8
                xtcMain.TabPages.Add(myNewTab)
                xtcMain.SelectedTabPage = myNewTab
                frmDeliveryNotes.btnRefresh.PerformClick()
                frmDeliveryNotes.frmStart()
                frmDeliveryNotes.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "Delivery Notes")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Expected/Overdue Deliveries under bExpectedDels, after the usual access check.
    ''' </summary>
    Private Sub nbiExpectDels_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiExpectDels.LinkClicked
        Dim frmExpectdDels As frmExpectedDels

        If CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) Then
            If bExpectedDels = False Then

                Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
                frmExpectdDels = New frmExpectedDels
                frmExpectdDels.TopLevel = False
                frmExpectdDels.Dock = DockStyle.Fill
                frmExpectdDels.Visible = True
                frmExpectdDels.myDad = Me
                frmExpectdDels.mymum = Me

                bExpectedDels = True
                myNewTab.Controls.Add(frmExpectdDels)
                ' This caption, slash included, must match the one passed to SelectNewTabPage
                ' below.
                myNewTab.Text = "Expected/Overdue Deliveries"
                myNewTab.ImageIndex = 9
                xtcMain.TabPages.Add(myNewTab)
                xtcMain.SelectedTabPage = myNewTab
                frmExpectdDels.FormStart()
                frmExpectdDels.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "Expected/Overdue Deliveries")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Show Reports without an access check; Not bShowReps is the same test as comparing the
    ''' flag with False elsewhere.
    ''' </summary>
    Private Sub nbiShowReports_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiShowReports.LinkClicked
        Dim frmReports As frmShowReports

        If Not bShowReps Then

            Dim myNewTab As New DevExpress.XtraTab.XtraTabPage
            frmReports = New frmShowReports
            frmReports.TopLevel = False
            frmReports.Dock = DockStyle.Fill
            frmReports.Visible = True
            frmReports.myDad = Me
            frmReports.mymum = Me


            bShowReps = True
            myNewTab.Controls.Add(frmReports)
            myNewTab.Text = "Show Reports"
            myNewTab.ImageIndex = 7
            xtcMain.TabPages.Add(myNewTab)
            xtcMain.SelectedTabPage = myNewTab
            ' FormStart runs after the tab is added and selected, before the Tag is set.
            frmReports.FormStart()
            frmReports.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myNewTab.Text, Me)
        Else
            SelectNewTabPage(xtcMain, "Show Reports")
        End If

    End Sub
End Class
