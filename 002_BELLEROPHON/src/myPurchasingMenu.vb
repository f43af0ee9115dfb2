''' <summary>
''' Hosts a purchasing workspace in which each ribbon item opens one child form, embedded as a page
''' of xtcPurchasing. A public Boolean per screen records that its page has been created, so a later
''' click reselects the page by caption instead of building a second one. Every opener follows the
''' same order: a guard (an on-stop lookup for new POs, CanUserAccess for several items), then
''' wiring myDad and the back-references, adding and selecting the page, then FormStart and screen
''' logging. Closing this menu clears the owner's bPurchMenu flag, and loading it attaches hover
''' help to its controls.
''' </summary>
Public Class myPurchasingMenu
    ''' <summary>
    ''' Owning form; its bPurchMenu flag is cleared from the Disposed handler.
    ''' </summary>
    Public myMum As frmBellerophon
    Public MainForm As Form
    ''' <summary>
    ''' Supplies UserId, myConnection and nbcMain, and is handed to every child form and to the
    ''' s3GBCode helpers.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Each of these flags is set True once its page is added; while True, the matching click only
    ''' reselects the existing page by caption.
    ''' </summary>
    Public bNewPO As Boolean
    Public bPOAuth As Boolean
    Public bPOMy As Boolean
    Public bPOAll As Boolean
    Public bPOManagement As Boolean
    Public bSuppliers As Boolean
    Public bPOCollation As Boolean
    ''' <summary>
    ''' Guards the "Old PO Collation for History" page, separately from bPOCollation, so both
    ''' collation pages can be open at once.
    ''' </summary>
    Public bPOCollation1 As Boolean
    Public bPOCostCentre As Boolean

#Region "Ribbon Items"
    ''' <summary>
    ''' Refuses to open the new/amend screen for users whose purchasing-power record is marked on
    ''' stop, and otherwise opens or reselects that page.
    ''' </summary>
    Private Sub bbiNewAmend_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiNewAmend.ItemClick
        Dim aRs As New ADODB.Recordset
        Dim bBarred As Boolean
        bBarred = False
        ' Joins purchasing power to staff so the current user's row can be found through STAFFID;
        ' only ONSTOP is read.
        Dim strQuery As String = "SELECT s3PURCHASINGPOWER.ONSTOP FROM s3PURCHASINGPOWER "
        strQuery &= "LEFT OUTER JOIN "
        strQuery &= "s3STAFF ON s3PURCHASINGPOWER.STAFFID = s3STAFF.STAFFID "
        strQuery &= "WHERE s3STAFF.USERid ='" & Str(myDad.UserId) & "'"
        aRs.Open(strQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, ADODB.CommandTypeEnum.adCmdUnspecified)
        ' Only an exact "Y" bars the user. No matching row (EOF), a null ONSTOP or any other value
        ' such as "N" lets the screen open.
        If Not aRs.EOF AndAlso Not IsDBNull(aRs.Fields("ONSTOP").Value) AndAlso aRs.Fields("ONSTOP").Value = "Y" Then bBarred = True
        aRs.Close()
        ' The recordset is closed before this check, so the early exit leaves no open recordset
        ' behind.
        If bBarred = True Then
            s3GBCode.cMsgBoxOK("OK", "Your account is On Stop. Please contact your Line Manager for further details", "Error", False, False)
            Exit Sub
        End If

        ' A form instance is created on every click, but it is only used when no page exists yet.
        Dim myFrmPONew As New frmPONew
        If bNewPO = False Then

            ' TopLevel must be False before the form is added to the tab page, because Windows
            ' Forms rejects a top-level form as a child control.
            myFrmPONew.TopLevel = False
            myFrmPONew.Dock = DockStyle.Fill
            ' myDad comes first: Mono enters the form's first box, the supplier's, when it is made
            ' visible, and that box fills its list through myDad.
            myFrmPONew.myDad = myDad
            myFrmPONew.Visible = True
            myFrmPONew.mymum = Me
            myFrmPONew.MainForm = Me
            ' The flag is set before FormStart runs, so the page counts as open even if FormStart
            ' later fails.
            bNewPO = True
            Dim tabNewPO As New DevExpress.XtraTab.XtraTabPage
            tabNewPO.Controls.Add(myFrmPONew)
            tabNewPO.Text = "New/Amend PO's"
            tabNewPO.ImageIndex = 0
            xtcPurchasing.TabPages.Add(tabNewPO)
            xtcPurchasing.SelectedTabPage = tabNewPO

            ' FormStart runs only after the form is hosted, selected and given myDad, so it can
            ' use the connection and user id.
            myFrmPONew.FormStart()
            ' Tag holds whatever LogUserScreen returns for this user, the active navigation group
            ' caption and the page caption.
            myFrmPONew.Tag = s3GBCode.LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, tabNewPO.Text, myDad)
        Else
            ' The caption passed here must match the Text given to the page above, or the existing
            ' page will not be found.
            s3GBCode.SelectNewTabPage(xtcPurchasing, "New/Amend PO's")
        End If

    End Sub

    ''' <summary>
    ''' Same open-or-reselect pattern as new/amend PO, but gated by CanUserAccess on this menu's and
    ''' item's names; when it returns False, this handler does nothing further.
    ''' </summary>
    Private Sub bbiPOColl_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPOColl.ItemClick
        'PO Collation
        If s3GBCode.CanUserAccess(myDad, Me.Name, bbiPOColl.Name, myDad.UserId.ToString, False) Then
            Dim myFrmPOColl As New frmPOCollation1
            If bPOCollation = False Then
                myFrmPOColl.TopLevel = False
                myFrmPOColl.Dock = DockStyle.Fill
                myFrmPOColl.Visible = True
                myFrmPOColl.myDad = myDad
                myFrmPOColl.mymum = Me
                myFrmPOColl.MainForm = Me
                bPOCollation = True
                Dim tabPOColl As New DevExpress.XtraTab.XtraTabPage
                tabPOColl.Controls.Add(myFrmPOColl)
                tabPOColl.Text = "PO Collation"
                tabPOColl.ImageIndex = 1
                xtcPurchasing.TabPages.Add(tabPOColl)
                xtcPurchasing.SelectedTabPage = tabPOColl

                myFrmPOColl.FormStart()
                myFrmPOColl.Tag = s3GBCode.LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, tabPOColl.Text, myDad)
            Else
                s3GBCode.SelectNewTabPage(xtcPurchasing, "PO Collation")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Authorise, My, All and Suppliers open without any access or on-stop check.
    ''' </summary>
    Private Sub bbiAuth_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAuth.ItemClick
        'Authorise PO's

        Dim myFrmPOAuth As New frmPOAuth
        If bPOAuth = False Then
            myFrmPOAuth.TopLevel = False
            myFrmPOAuth.Dock = DockStyle.Fill
            myFrmPOAuth.Visible = True
            myFrmPOAuth.myDad = myDad
            myFrmPOAuth.mymum = Me
            myFrmPOAuth.MainForm = Me
            bPOAuth = True
            Dim tabPOAuth As New DevExpress.XtraTab.XtraTabPage
            tabPOAuth.Controls.Add(myFrmPOAuth)
            tabPOAuth.Text = "Authorise PO's"
            tabPOAuth.ImageIndex = 2
            xtcPurchasing.TabPages.Add(tabPOAuth)
            xtcPurchasing.SelectedTabPage = tabPOAuth

            myFrmPOAuth.FormStart()
            myFrmPOAuth.Tag = s3GBCode.LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, tabPOAuth.Text, myDad)
        Else
            s3GBCode.SelectNewTabPage(xtcPurchasing, "Authorise PO's")
        End If
        
    End Sub

    Private Sub bbiMyPO_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiMyPO.ItemClick
        'MY PO's
        Dim myfrmPOMy As New frmPOMy
        ' Page captions double as lookup keys for SelectNewTabPage, so each caption must stay
        ' identical in both branches.
        If bPOMy = False Then
            myfrmPOMy.TopLevel = False
            myfrmPOMy.Dock = DockStyle.Fill
            myfrmPOMy.Visible = True
            myfrmPOMy.myDad = myDad
            myfrmPOMy.mymum = Me
            myfrmPOMy.MainForm = Me
            bPOMy = True
            Dim tabPOMy As New DevExpress.XtraTab.XtraTabPage
            tabPOMy.Controls.Add(myfrmPOMy)
            tabPOMy.Text = "My PO's"
            tabPOMy.ImageIndex = 3
            xtcPurchasing.TabPages.Add(tabPOMy)
            xtcPurchasing.SelectedTabPage = tabPOMy

            myfrmPOMy.FormStart()
            myfrmPOMy.Tag = s3GBCode.LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, tabPOMy.Text, myDad)
        Else
            s3GBCode.SelectNewTabPage(xtcPurchasing, "My PO's")
        End If
       
    End Sub

    Private Sub bbiAllPO_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAllPO.ItemClick
        'All PO's
        Dim myFrmPOAll As New frmPOAll
        If bPOAll = False Then
            myFrmPOAll.TopLevel = False
            myFrmPOAll.Dock = DockStyle.Fill
            myFrmPOAll.Visible = True
            myFrmPOAll.myDad = myDad
            myFrmPOAll.mymum = Me
            myFrmPOAll.MainForm = Me
            bPOAll = True
            Dim tabPOAll As New DevExpress.XtraTab.XtraTabPage
            tabPOAll.Controls.Add(myFrmPOAll)
            tabPOAll.Text = "All PO's"
            tabPOAll.ImageIndex = 4
            xtcPurchasing.TabPages.Add(tabPOAll)
            xtcPurchasing.SelectedTabPage = tabPOAll

            myFrmPOAll.FormStart()
            myFrmPOAll.Tag = s3GBCode.LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, tabPOAll.Text, myDad)
        Else
            s3GBCode.SelectNewTabPage(xtcPurchasing, "All PO's")
        End If

    End Sub

    Private Sub bbiSupps_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSupps.ItemClick
        'Suppliers
        Dim myfrmSupps As New frmSupps
        If bSuppliers = False Then
            myfrmSupps.TopLevel = False
            myfrmSupps.Dock = DockStyle.Fill
            myfrmSupps.Visible = True
            myfrmSupps.myDad = myDad
            myfrmSupps.mymum = Me
            myfrmSupps.MainForm = Me
            bSuppliers = True
            Dim tabSupps As New DevExpress.XtraTab.XtraTabPage
            tabSupps.Controls.Add(myfrmSupps)
            tabSupps.Text = "Suppliers"
            tabSupps.ImageIndex = 5
            xtcPurchasing.TabPages.Add(tabSupps)
            xtcPurchasing.SelectedTabPage = tabSupps

            myfrmSupps.FormStart()
            myfrmSupps.Tag = s3GBCode.LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, tabSupps.Text, myDad)
        Else
            s3GBCode.SelectNewTabPage(xtcPurchasing, "Suppliers")
        End If
      
    End Sub

    ''' <summary>
    ''' Access is checked on each click, so a user who is refused sees no page even if the flag is
    ''' still False.
    ''' </summary>
    Private Sub bbiPurchManage_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPurchManage.ItemClick
        'Purchase Management
        If s3GBCode.CanUserAccess(myDad, Me.Name, bbiPurchManage.Name, myDad.UserId.ToString, False) Then
            Dim myFrmPOMngmnt As New frmPOManage
            If bPOManagement = False Then
                myFrmPOMngmnt.TopLevel = False
                myFrmPOMngmnt.Dock = DockStyle.Fill
                myFrmPOMngmnt.Visible = True
                myFrmPOMngmnt.myDad = myDad
                myFrmPOMngmnt.mymum = Me
                myFrmPOMngmnt.MainForm = Me
                bPOManagement = True
                Dim tabPOMngmnt As New DevExpress.XtraTab.XtraTabPage
                tabPOMngmnt.Controls.Add(myFrmPOMngmnt)
                tabPOMngmnt.Text = "Purchase Management"
                tabPOMngmnt.ImageIndex = 6
                xtcPurchasing.TabPages.Add(tabPOMngmnt)
                xtcPurchasing.SelectedTabPage = tabPOMngmnt

                myFrmPOMngmnt.FormStart()
                myFrmPOMngmnt.Tag = s3GBCode.LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, tabPOMngmnt.Text, myDad)
            Else
                s3GBCode.SelectNewTabPage(xtcPurchasing, "Purchase Management")
            End If
        End If
    End Sub

    Private Sub bbiCostCentres_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCostCentres.ItemClick
        'Cost Centres
        If s3GBCode.CanUserAccess(myDad, Me.Name, bbiCostCentres.Name, myDad.UserId.ToString, False) Then
            ' Unlike the other child forms, this one is given no MainForm reference.
            Dim myfrmPOAdmin As New frmPOCostCentres
            If bPOCostCentre = False Then
                myfrmPOAdmin.TopLevel = False
                myfrmPOAdmin.Dock = DockStyle.Fill
                myfrmPOAdmin.Visible = True
                myfrmPOAdmin.myDad = myDad
                myfrmPOAdmin.mymum = Me
                bPOCostCentre = True
                Dim tabPOAdmin As New DevExpress.XtraTab.XtraTabPage
                tabPOAdmin.Controls.Add(myfrmPOAdmin)
                tabPOAdmin.Text = "Cost Centres"
                tabPOAdmin.ImageIndex = 7
                xtcPurchasing.TabPages.Add(tabPOAdmin)
                xtcPurchasing.SelectedTabPage = tabPOAdmin

                myfrmPOAdmin.FormStart()
                myfrmPOAdmin.Tag = s3GBCode.LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, tabPOAdmin.Text, myDad)
            Else
                s3GBCode.SelectNewTabPage(xtcPurchasing, "Cost Centres")
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Clearing the owner's flag lets the owner open a fresh purchasing menu later; any exception,
    ''' for example with no owner assigned, is ignored.
    ''' </summary>
    Private Sub myPurchasingMenu_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        'When we're closed
        Try
            myMum.bPurchMenu = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblFormText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFormText.Click

    End Sub

    ''' <summary>
    ''' Double-clicking the caption label shows or hides the ribbon, giving the tabs more room.
    ''' </summary>
    Private Sub lblFormText_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFormText.DoubleClick
        ribcPurch.Visible = Not ribcPurch.Visible
    End Sub

    ''' <summary>
    ''' Double-clicking the tab control disposes the selected page together with its hosted form.
    ''' The Count test avoids touching SelectedTabPage when no page exists. None of the open flags
    ''' is changed here.
    ''' </summary>
    Private Sub xtcPurchasing_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles xtcPurchasing.DoubleClick
        If xtcPurchasing.TabPages.Count > 0 Then xtcPurchasing.SelectedTabPage.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the older collation screen; unlike the other openers it never calls LogUserScreen, so
    ''' its Tag is left unset. It shares image index 1 with the newer collation page.
    ''' </summary>
    Private Sub bbiOldPOColl_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiOldPOColl.ItemClick
        'PO Collation
        If s3GBCode.CanUserAccess(myDad, Me.Name, bbiOldPOColl.Name, myDad.UserId.ToString, False) Then
            Dim myFrmPOColl As New frmPOCollation
            If bPOCollation1 = False Then
                myFrmPOColl.TopLevel = False
                myFrmPOColl.Dock = DockStyle.Fill
                myFrmPOColl.Visible = True
                myFrmPOColl.myDad = myDad
                myFrmPOColl.mymum = Me
                myFrmPOColl.MainForm = Me
                bPOCollation1 = True
                Dim tabPOColl As New DevExpress.XtraTab.XtraTabPage
                tabPOColl.Controls.Add(myFrmPOColl)
                tabPOColl.Text = "Old PO Collation for History"
                tabPOColl.ImageIndex = 1
                xtcPurchasing.TabPages.Add(tabPOColl)
                xtcPurchasing.SelectedTabPage = tabPOColl

                myFrmPOColl.FormStart()
            Else
                s3GBCode.SelectNewTabPage(xtcPurchasing, "Old PO Collation for History")
            End If
        End If
    End Sub
#Region "Come Snow, Come Blow, Up The Onion Whoops!"
    ''' <summary>
    ''' Shows help for the hovered control, keyed by this form's name, the control's name and its
    ''' text.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        'Try to make sure there is s3Help text for this item
        Dim strHelpLookup As String
        ' sender is late-bound, so a sender without a Text property raises here and falls back to
        ' "Help"; blank text falls back the same way below.
        Try
            strHelpLookup = sender.text
        Catch ex As Exception
            strHelpLookup = "Help"
        End Try
        If strHelpLookup = "" Then strHelpLookup = "Help"
        ' sender.Name is also late-bound but sits outside the Try, so a sender without Name would
        ' raise here.
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, strHelpLookup, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, recursing into a control's children before wiring the
    ''' control itself. Every control at every depth gets the hover handler, but the root passed in
    ''' does not.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each C As Control In ParentCont.Controls
            If C.Controls.Count > 0 Then ItterateControls(C)
            Try
                'Catch reasonless errors on overriding events
                AddHandler C.MouseHover, AddressOf Me.DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Hover help is wired once, at load, so the pages and child forms added later by the ribbon
    ''' items are not covered by this walk.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ItterateControls(Me)
    End Sub
#End Region
End Class
