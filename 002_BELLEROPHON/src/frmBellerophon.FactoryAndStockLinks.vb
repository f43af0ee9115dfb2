' Opens the factory, scheduling and stock screens as pages of the main tab control xtcMain, with
' one nav-bar link handler per screen. Most handlers first run a CanUserAccessNew check on the
' clicked item's name. A Boolean field on this form then decides between building a new page and
' calling SelectNewTabPage with that page's caption. A new screen is a Form turned into a child
' control, linked back to this form through its parent fields, added to a new XtraTabPage,
' selected, usually started, and finally logged through LogUserScreen, with the returned string
' kept in the form's Tag. nbiMRP is the only handler that registers a handler to clear its flag,
' while openStockModule sets bmyStockRecords but never tests it.
Imports DevExpress.XtraTab

Partial Public Class frmBellerophon
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Opens the shop-floor factory orders screen with no access check. Besides the parent fields,
    ''' it stores the form in myBrotherSF and MainForm, so this form keeps a live reference to that
    ''' screen from the first open onward.
    ''' </summary>
    Public Sub nbiFactOrdsSF_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiFactOrdsSF.LinkClicked
        Dim sAns As String

        ' The flag is False until the first open; once it is True, clicks only go to the Else
        ' branch and no second page is built.
        If bFactOrdersSF = False Then
            Dim frmFactSF As New frmFactOrders2SF
            Dim myPage As New XtraTabPage

            ' A Form must have TopLevel set to False before it can be added to another control's
            ' Controls collection; WinForms throws an exception if a top-level form is added. Dock
            ' Fill then makes it take the whole tab page.
            frmFactSF.TopLevel = False
            frmFactSF.Dock = DockStyle.Fill
            frmFactSF.Visible = True

            frmFactSF.myDad = Me
            frmFactSF.mymum = Me
            myBrotherSF = frmFactSF
            frmFactSF.MainForm = Me

            ' The flag is set before the page is built, so it already reads True while FormStart
            ' runs further down.
            bFactOrdersSF = True

            myPage.Controls.Add(frmFactSF)
            myPage.Text = "Factory Orders Shop Floor"
            myPage.ImageIndex = 37

            ' The page is added and selected before FormStart, so the screen is already shown in
            ' xtcMain when its start-up code runs.
            xtcMain.TabPages.Add(myPage)
            xtcMain.SelectedTabPage = myPage
            frmFactSF.FormStart()

            ' The user id is logged with the caption of the nav group active at click time and the
            ' page text. The returned string is stored in the screen's Tag, which is where every
            ' handler in this file keeps its log result.
            sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
            frmFactSF.Tag = sAns

        Else

            ' This caption must stay identical to the myPage.Text literal above, because the text
            ' is the only link between the page built in the first branch and this branch.
            s3GBCode.SelectNewTabPage(xtcMain, "Factory Orders Shop Floor")

        End If

    End Sub

    ''' <summary>
    ''' Opens Multi Labels with no access check and calls no start method; the form only gets its
    ''' parent fields, its page and its Tag.
    ''' </summary>
    Private Sub nbiMultiLabels_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiMultiLabels.LinkClicked
        Dim myForm As frmLabels
        Dim myData As String

        If bLabels = False Then
            Dim myPage As New XtraTabPage

            myForm = New frmLabels
            myForm.TopLevel = False
            myForm.Dock = DockStyle.Fill
            myForm.Visible = True
            myForm.myDad = Me
            myForm.myMum = Me
            bLabels = True
            myPage.Controls.Add(myForm)
            myPage.Text = "Multi Labels"
            myPage.ImageIndex = 38
            xtcMain.TabPages.Add(myPage)
            xtcMain.SelectedTabPage = myPage
            myData = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
            myForm.Tag = myData

        Else

            s3GBCode.SelectNewTabPage(xtcMain, "Multi Labels")

        End If
    End Sub

    ''' <summary>
    ''' Batch Schedule is gated by CanUserAccessNew. When the check returns False, neither branch
    ''' runs, so this handler builds no page and shows nothing.
    ''' </summary>
    Private Sub nbiBatchSched_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiBatchSched.LinkClicked
        Dim myForm As frmBatchSched
        Dim myData As String

        ' sender is typed Object, so sender.name is resolved at run time; for a NavBar LinkClicked
        ' event it is the Name of the clicked item, and that name is the key the access check
        ' receives.
        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) = True Then

            If bBatchSched = False Then
                Dim myPage As New XtraTabPage

                myForm = New frmBatchSched
                myForm.TopLevel = False
                myForm.Visible = True
                myForm.Dock = DockStyle.Fill

                myForm.myDad = Me
                myForm.myMum = Me
                bBatchSched = True
                myPage.Controls.Add(myForm)
                myPage.Text = "Batch Schedule"
                ' Only this handler writes its caption into s3GBCode.cnstMainTabPageOn, so after
                ' this page opens, that shared field holds "Batch Schedule"; opening other screens
                ' from this file leaves it unchanged.
                s3GBCode.cnstMainTabPageOn = myPage.Text
                myPage.ImageIndex = 39
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage
                ' FrmStart runs after the page is selected and before the log call, so the screen
                ' is visible while it starts.
                myForm.FrmStart()
                myData = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
                myForm.Tag = myData

            Else

                s3GBCode.SelectNewTabPage(xtcMain, "Batch Schedule")

            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the veneers, mullions, specials and sprayshop screen with no access check, and sets
    ''' MainForm as well as the two parent fields.
    ''' </summary>
    Private Sub nbiVeneers_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiVeneers.LinkClicked
        Dim sAns As String

        If bMulVan = False Then
            Dim frmMV As New frmMulVan
            Dim myPage As New XtraTabPage

            frmMV.TopLevel = False
            frmMV.Dock = DockStyle.Fill
            frmMV.Visible = True

            frmMV.myDad = Me
            frmMV.mymum = Me
            frmMV.MainForm = Me
            bMulVan = True

            myPage.Controls.Add(frmMV)
            ' The commas and ampersand are part of the caption; the Else branch below repeats this
            ' literal character for character.
            myPage.Text = "Veneers,Mullions,Specials & Sprayshop"
            myPage.ImageIndex = 40
            xtcMain.TabPages.Add(myPage)
            xtcMain.SelectedTabPage = myPage
            frmMV.FormStart()

            sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
            frmMV.Tag = sAns

        Else

            s3GBCode.SelectNewTabPage(xtcMain, "Veneers,Mullions,Specials & Sprayshop")

        End If
    End Sub

    ''' <summary>
    ''' Batch Queues has no access check and starts its form with FormLoad rather than FormStart.
    ''' </summary>
    Private Sub nbiBatchLists_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiBatchLists.LinkClicked
        Dim sAns As String
        Dim myForm As frmBatchQueue

        If bmyBatches = False Then
            Dim myPage As New XtraTabPage

            myForm = New frmBatchQueue
            myForm.TopLevel = False
            myForm.Dock = DockStyle.Fill
            myForm.Visible = True

            myForm.myDad = Me
            myForm.mymum = Me

            bmyBatches = True
            myPage.Controls.Add(myForm)
            myPage.Text = "Batch Queues"
            myPage.ImageIndex = 12
            xtcMain.TabPages.Add(myPage)
            xtcMain.SelectedTabPage = myPage
            ' FormLoad is called explicitly after the page is selected; it is not the form's Load
            ' event, which WinForms raises on its own when the form is first shown.
            myForm.FormLoad()

            sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
            myForm.Tag = sAns

        Else

            s3GBCode.SelectNewTabPage(xtcMain, "Batch Queues")

        End If
    End Sub

    ''' <summary>
    ''' Worktops and the nbiWorktops1 handler below differ only in the form type and guard flag
    ''' (bmyWTops versus bmyWtops1). Both give their page the caption "Worktops" and image 41, and
    ''' both Else branches pass that same caption.
    ''' </summary>
    Private Sub nbiWorktops_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiWorktops.LinkClicked
        Dim sAns As String
        Dim myForm As frmWorktops

        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) = True Then

            If bmyWTops = False Then
                Dim myPage As New XtraTabPage

                myForm = New frmWorktops
                myForm.TopLevel = False
                myForm.Dock = DockStyle.Fill
                myForm.Visible = True
                myForm.myDad = Me
                myForm.myMum = Me
                bmyWTops = True
                myPage.Controls.Add(myForm)
                myPage.Text = "Worktops"
                myPage.ImageIndex = 41
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage
                myForm.frmStart()
                sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
                myForm.Tag = sAns

            Else
                s3GBCode.SelectNewTabPage(xtcMain, "Worktops")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Capacity Forecast opens with no access check. The form is created before the page here,
    ''' which does not affect the result because nothing touches either object until both exist.
    ''' </summary>
    Private Sub nbiCapForecast_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCapForecast.LinkClicked
        Dim sAns As String
        Dim myForm As frmCapacityForecastTabs

        If bmyCap = False Then

            myForm = New frmCapacityForecastTabs
            Dim myPage As New XtraTabPage
            myForm.TopLevel = False
            myForm.Dock = DockStyle.Fill
            myForm.Visible = True
            myForm.myDad = Me
            myForm.myMum = Me
            bmyCap = True
            myPage.Controls.Add(myForm)
            myPage.Text = "Capacity Forecast"
            myPage.ImageIndex = 16
            xtcMain.TabPages.Add(myPage)
            xtcMain.SelectedTabPage = myPage
            myForm.frmstart()
            sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
            myForm.Tag = sAns
        Else
            s3GBCode.SelectNewTabPage(xtcMain, "Capacity Forecast")
        End If
    End Sub


    ''' <summary>
    ''' Same path as nbiWorktops, but it builds frmWorktops1 and is guarded by bmyWtops1.
    ''' </summary>
    Private Sub nbiWorktops1_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiWorktops1.LinkClicked
        Dim sAns As String
        Dim myForm As frmWorktops1

        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) = True Then

            If bmyWtops1 = False Then
                Dim myPage As New XtraTabPage

                myForm = New frmWorktops1
                myForm.TopLevel = False
                myForm.Dock = DockStyle.Fill
                myForm.Visible = True
                myForm.myDad = Me
                myForm.myMum = Me
                bmyWtops1 = True
                myPage.Controls.Add(myForm)
                myPage.Text = "Worktops"
                myPage.ImageIndex = 41
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage
                myForm.frmStart()
                sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
                myForm.Tag = sAns

            Else
                s3GBCode.SelectNewTabPage(xtcMain, "Worktops")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds a Stock Records page and, for users who pass a second access check, embeds
    ''' frmStockRecordsNew, loaded with stockID, on its second inner tab. Here sender is the
    ''' access-key string, not an event source. The method is Public, so any caller can pass its own
    ''' key and stock id; the nav link passes its item name and 0.
    ''' </summary>
    Public Sub openStockModule(ByVal sender As String, Optional ByVal stockID As Integer = 0)
        Dim sAns As String
        Dim mySunPage As XtraTabPage
        Dim myForm As frmStockRecords
        Dim myNewForm As frmStockRecordsNew
        ' The first check uses the same trailing arguments (True, False) as the nav handlers; the
        ' later check swaps them.
        Dim bCanAccess As Boolean = s3GBCode.CanUserAccessNew(Me, Me.Name, sender, UserId.ToString, True, False)

        ' Example: a click on nbiStockRec passes its Name and 0. If the first check passes, the
        ' outer page is built. If the second check then fails, the user sees only frmStockRecords,
        ' with the second inner tab removed.
        If bCanAccess = True Then
            mySunPage = New XtraTabPage

            myForm = New frmStockRecords
            myForm.TopLevel = False
            myForm.Dock = DockStyle.Fill
            myForm.Visible = True

            myForm.myDad = Me
            myForm.myMum = Me

            ' GetFirstRec runs before the form is placed on a page and before FormStart, so the
            ' first record is loaded while the form is still detached.
            myForm.GetFirstRec()

            ' The flag is set here but never read in this method, so each permitted call adds
            ' another Stock Records page; there is no branch that reselects an existing one.
            bmyStockRecords = True
            mySunPage.Controls.Add(myForm)
            mySunPage.Text = "Stock Records"
            mySunPage.ImageIndex = 7
            xtcMain.TabPages.Add(mySunPage)
            xtcMain.SelectedTabPage = mySunPage

            ' The inner tab control is put back on its first page, and the form receives the outer
            ' page that hosts it through myPage.
            myForm.XtraTabControl1.SelectedTabPageIndex = 0
            myForm.myPage = mySunPage

            myForm.FormStart()

            sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, mySunPage.Text, Me)
            myForm.Tag = sAns
            ' bCanAccess is reused for a second check with the last two arguments swapped to
            ' (False, True). Its result alone decides between embedding frmStockRecordsNew and
            ' removing the second inner tab.
            bCanAccess = s3GBCode.CanUserAccessNew(Me, Me.Name, sender, UserId.ToString, False, True)
            If bCanAccess = True Then
                ' Unlike the other screens in this file, frmStockRecordsNew gets only myDad, with
                ' no myMum, and is never given a page of its own.
                myNewForm = New frmStockRecordsNew
                myNewForm.myDad = Me
                myNewForm.TopLevel = False
                myNewForm.Dock = DockStyle.Fill
                myNewForm.Visible = True
                ' bLoading stays True across initForms, getRecord and addBOMHandle and is cleared
                ' only after all three. Any code in that form that tests the flag therefore sees
                ' the loading state for the whole set-up.
                myNewForm.bLoading = True

                myNewForm.initForms()
                ' stockID is 0 when the screen is opened from the nav link; a caller that wants a
                ' specific record passes that record's id.
                myNewForm.getRecord(stockID)
                ' Everything XtraTabPage2 held is removed first, so the new form becomes its only
                ' child.
                myForm.XtraTabPage2.Controls.Clear()


                myForm.XtraTabPage2.Controls.Add(myNewForm)
                ' The details page of rbPgDetails is selected before the handler is attached and
                ' before loading ends.
                myNewForm.rbPgDetails.SelectedPage = myNewForm.rbDetails

                myNewForm.addBOMHandle()
                myNewForm.bLoading = False
                ' The new form is logged under the same caption as the outer page, so one open
                ' makes two LogUserScreen calls, one for each form, each with its own Tag.
                myNewForm.Tag = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, mySunPage.Text, Me)

            Else
                ' Without the second permission, the second inner page is disposed and the tab
                ' headers are hidden, leaving frmStockRecords alone on the page with no visible
                ' inner tabs.
                myForm.XtraTabPage2.Dispose()
                myForm.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False

            End If

        End If

    End Sub
    ''' <summary>
    ''' Forwards the clicked item's Name as the access key and 0 as the stock id, so every click
    ''' goes through openStockModule's own checks.
    ''' </summary>
    Private Sub nbiStockRec_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiStockRec.LinkClicked
        openStockModule(sender.name, 0)
    End Sub


    ''' <summary>
    ''' Stock Take calls frmStart before its page joins xtcMain, whereas most screens here start
    ''' only after their page is selected.
    ''' </summary>
    Private Sub nbiStockTake_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiStockTake.LinkClicked
        Dim sAns As String
        Dim myPage As DevExpress.XtraTab.XtraTabPage
        Dim frmTake As frmStockTake

        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) = True Then

            If bmytake = False Then


                frmTake = New frmStockTake
                myPage = New XtraTabPage

                frmTake.TopLevel = False
                frmTake.Dock = DockStyle.Fill
                frmTake.Visible = True

                frmTake.myDad = Me
                frmTake.myMum = Me

                bmytake = True

                myPage.Controls.Add(frmTake)
                myPage.Text = "Stock Take"
                myPage.ImageIndex = 8
                frmTake.frmStart()
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage

                sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
                frmTake.Tag = sAns

            Else

                s3GBCode.SelectNewTabPage(xtcMain, "Stock Take")

            End If

        End If
    End Sub

    ''' <summary>
    ''' Stock Valuations is guarded by the field bmyorders; the Else branch must use the caption
    ''' "Stock Valuations" set below.
    ''' </summary>
    Private Sub nbiStockVals_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiStockVals.LinkClicked
        Dim sAns As String
        Dim myForm As frmStockVals

        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) = True Then

            If bmyorders = False Then

                myForm = New frmStockVals
                Dim myPage As New XtraTabPage
                myForm.TopLevel = False
                myForm.Dock = DockStyle.Fill
                myForm.Visible = True
                myForm.myDad = Me
                myForm.myMum = Me
                bmyorders = True
                myPage.Controls.Add(myForm)
                myPage.Text = "Stock Valuations"
                myPage.ImageIndex = 42
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage
                myForm.FormStart()
                sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
                myForm.Tag = sAns

            Else

                s3GBCode.SelectNewTabPage(xtcMain, "Stock Valuations")

            End If

        End If
    End Sub

    ''' <summary>
    ''' Locations follows the standard order: the access check, the flag, the page, the selection,
    ''' then FormStart and the log call.
    ''' </summary>
    Private Sub nbiLocations_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiLocations.LinkClicked
        Dim myForm As frmLocations
        Dim myData As String

        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) = True Then

            If bmylocations = False Then
                Dim mypage As New XtraTabPage

                myForm = New frmLocations
                myForm.TopLevel = False
                myForm.Visible = True
                myForm.Dock = DockStyle.Fill
                myForm.myDad = Me
                myForm.myMum = Me
                bmylocations = True
                mypage.Controls.Add(myForm)
                mypage.Text = "Locations"
                mypage.ImageIndex = 3
                xtcMain.TabPages.Add(mypage)
                xtcMain.SelectedTabPage = mypage
                myForm.FormStart()
                myData = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, mypage.Text, Me)
                myForm.Tag = myData

            Else

                s3GBCode.SelectNewTabPage(xtcMain, "Locations")


            End If

        End If

    End Sub


    ''' <summary>
    ''' Suppliers links this form through mymum2 instead of mymum, and makes the form visible only
    ''' after the page caption and image are set.
    ''' </summary>
    Private Sub nbiSuppliers_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiSuppliers.LinkClicked
        Dim sAns As String
        Dim myform As frmSupps

        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) = True Then

            If bSuppliers = False Then
                Dim myPage As New XtraTabPage

                myform = New frmSupps
                myform.TopLevel = False
                myform.Dock = DockStyle.Fill
                myform.myDad = Me
                myform.mymum2 = Me
                bSuppliers = True
                myPage.Controls.Add(myform)
                myPage.Text = "Suppliers"
                myPage.ImageIndex = 23
                ' Visible is set after the form is already inside the page but before the page
                ' joins xtcMain, so the form is shown only when the page is.
                myform.Visible = True
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage
                myform.FormStart()
                sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
                myform.Tag = sAns

            Else

                s3GBCode.SelectNewTabPage(xtcMain, "Suppliers")

            End If

        End If
    End Sub

    ''' <summary>
    ''' Ranges calls FormStart before making the form visible and before its page joins xtcMain, so
    ''' start-up runs on a hidden, detached form.
    ''' </summary>
    Private Sub nbiRanges_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiRanges.LinkClicked
        Dim sAns As String
        Dim myForm As frmRanges

        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) = True Then

            If bRanges = False Then
                Dim myPage As New XtraTabPage

                myForm = New frmRanges
                myForm.TopLevel = False
                myForm.Dock = DockStyle.Fill
                myForm.myDad = Me
                myForm.mymum = Me
                bRanges = True
                myPage.Controls.Add(myForm)
                myPage.Text = "Ranges"
                myPage.ImageIndex = 43
                myForm.FormStart()
                myForm.Visible = True
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage
                sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
                myForm.Tag = sAns

            Else

                s3GBCode.SelectNewTabPage(xtcMain, "Ranges")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Colours makes the form visible before adding the page, then runs frmStart after the page is
    ''' selected.
    ''' </summary>
    Private Sub nbiColours_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiColours.LinkClicked
        Dim myForm As frmColours
        Dim myData As String

        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) = True Then

            If bColours = False Then
                Dim myPage As New XtraTabPage

                myForm = New frmColours
                myForm.TopLevel = False
                myForm.Dock = DockStyle.Fill
                myForm.myDad = Me
                myForm.myMum = Me
                bColours = True
                myPage.Controls.Add(myForm)
                myPage.Text = "Colours"
                myPage.ImageIndex = 25
                myForm.Visible = True
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage
                myForm.frmStart()
                myData = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
                myForm.Tag = myData

            Else

                s3GBCode.SelectNewTabPage(xtcMain, "Colours")

            End If

        End If
    End Sub

    ''' <summary>
    ''' In this file, only the M.R.P. screen has its flag cleared by a handler, through the Disposed
    ''' subscription below. No start method is called here.
    ''' </summary>
    Private Sub nbiMRP_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiMRP.LinkClicked
        Dim sAns As String
        Dim myForm As frmMRP

        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) = True Then

            If bMRP = False Then

                myForm = New frmMRP
                Dim myPage As New XtraTabPage
                myForm.TopLevel = False
                myForm.Visible = True
                myForm.Dock = DockStyle.Fill

                myForm.myDad = Me
                myForm.mymum = Me
                bMRP = True
                ' Whenever the form is disposed, including as a child control when its tab page is
                ' disposed, frmMRP_Disposed runs and bMRP goes back to False.
                AddHandler myForm.Disposed, AddressOf frmMRP_Disposed

                myPage.Controls.Add(myForm)
                ' The caption includes the dots, and the Else branch must pass "M.R.P." exactly.
                myPage.Text = "M.R.P."
                myPage.ImageIndex = 44
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage

                sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
                myForm.Tag = sAns

            Else

                s3GBCode.SelectNewTabPage(xtcMain, "M.R.P.")

            End If

        End If
    End Sub

    ''' <summary>
    ''' frmMRP cannot reach bMRP, so the flag is cleared here when its tab closes and the link can
    ''' open the screen again.
    ''' </summary>
    Private Sub frmMRP_Disposed(ByVal sender As Object, ByVal e As System.EventArgs)
        bMRP = False
    End Sub

    ''' <summary>
    ''' Routes calls FormStart before setting bmyroutes and before its page exists. If start-up
    ''' throws, the flag stays False and a later click tries to build the screen again.
    ''' </summary>
    Private Sub nbiRoutes_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiRoutes.LinkClicked
        Dim sAns As String
        Dim myForm As frmAddRoute

        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) = True Then


            If bmyroutes = False Then
                Dim myPage As New XtraTabPage

                myForm = New frmAddRoute
                myForm.TopLevel = False
                myForm.Visible = True
                myForm.Dock = DockStyle.Fill
                myForm.myDad = Me
                myForm.mymum = Me
                myForm.FormStart()
                bmyroutes = True


                myPage.Controls.Add(myForm)
                myPage.Text = "Routes"
                myPage.ImageIndex = 45
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage
                sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
                myForm.Tag = sAns

            Else

                s3GBCode.SelectNewTabPage(xtcMain, "Routes")

            End If

        End If
    End Sub

    ''' <summary>
    ''' Update Products calls no start method; the form is only linked, placed on its page and
    ''' logged.
    ''' </summary>
    Private Sub nbiUpdateProds_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiUpdateProds.LinkClicked
        Dim sAns As String
        Dim myForm As frmImport

        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) = True Then

            If bmyImp = False Then
                Dim myPage As New XtraTabPage

                myForm = New frmImport
                myForm.TopLevel = False
                myForm.Visible = True
                myForm.Dock = DockStyle.Fill

                myForm.myDad = Me
                myForm.myMum = Me

                bmyImp = True

                myPage.Controls.Add(myForm)
                myPage.Text = "Update Products"
                myPage.ImageIndex = 47
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage

                sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
                myForm.Tag = sAns

            Else

                s3GBCode.SelectNewTabPage(xtcMain, "Update Products")

            End If
        End If
    End Sub

    ''' <summary>
    ''' Stock Export follows the standard order: the access check, the flag, the page, the
    ''' selection, FormStart, then the log call.
    ''' </summary>
    Private Sub nbiStockExport_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiStockExport.LinkClicked
        Dim sAns As String
        Dim myForm As frmExport

        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) = True Then

            If bExp = False Then
                Dim myPage As New XtraTabPage

                myForm = New frmExport
                myForm.TopLevel = False
                myForm.Visible = True
                myForm.Dock = DockStyle.Fill

                myForm.myDad = Me
                myForm.myMum = Me

                bExp = True

                myPage.Controls.Add(myForm)
                myPage.Text = "Stock Export"
                myPage.ImageIndex = 46
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage
                myForm.FormStart()
                sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
                myForm.Tag = sAns

            Else

                s3GBCode.SelectNewTabPage(xtcMain, "Stock Export")

            End If
        End If
    End Sub

    ''' <summary>
    ''' Supplier Stock Import is guarded by bImp and starts its form after the page is selected.
    ''' </summary>
    Private Sub nbiSuppStockImport_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiSuppStockImport.LinkClicked
        Dim sAns As String
        Dim myForm As frmSuppStockImp

        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) = True Then

            If bImp = False Then

                myForm = New frmSuppStockImp
                Dim myPage As New XtraTabPage
                myForm.TopLevel = False
                myForm.Visible = True
                myForm.Dock = DockStyle.Fill
                myForm.myDad = Me
                myForm.myMum = Me

                bImp = True


                myPage.Controls.Add(myForm)
                myPage.Text = "Supplier Stock Import"
                myPage.ImageIndex = 48
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage
                myForm.FormStart()
                sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
                myForm.Tag = sAns

            Else
                s3GBCode.SelectNewTabPage(xtcMain, "Supplier Stock Import")
            End If

        End If
    End Sub
    ''' <summary>
    ''' Manage Routes sets MainForm as well as the parent fields and calls no start method, so the
    ''' form gets no further set-up from this handler.
    ''' </summary>
    Private Sub nbiManageRoutes_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiManageRoutes.LinkClicked
        Dim sAns As String
        Dim myForm As frmDispManageRoutes

        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) = True Then


            If bManage = False Then

                myForm = New frmDispManageRoutes
                Dim myPage As New XtraTabPage
                myForm.TopLevel = False
                myForm.Dock = DockStyle.Fill
                myForm.Visible = True
                myForm.myDad = Me
                myForm.mymum = Me
                myForm.MainForm = Me
                bManage = True
                myPage.Controls.Add(myForm)
                myPage.Text = "Manage Routes"
                myPage.ImageIndex = 52
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage
                sAns = s3GBCode.LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, myPage.Text, Me)
                myForm.Tag = sAns
            Else

                s3GBCode.SelectNewTabPage(xtcMain, "Manage Routes")

            End If
        End If
    End Sub


End Class
