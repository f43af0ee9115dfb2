' Runs the main ribbon form's shutdown and opens its screens from navigation and ribbon clicks.
' Most click handlers first ask CanUserAccessNew, then either build a child form, host it as a
' fill-docked control on a new xtcMain tab, or reselect the tab already made for it. A per-screen
' Boolean flag such as bInv or bPurchMenu records that the tab exists; this file sets those flags
' but never resets them. Message buttons are built by getMessage from a row of lvMessageQueUe,
' using GetMyPic for the sender's picture, and their clicks go through CheckSystem to either the
' system alerts screen or the user interaction screen.
Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Partial Public Class frmBellerophon
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Private Sub frmBellerophon_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' With bConfirmExit set, a cMsgBox result of 1 lets shutdown go ahead; any other result sets
    ''' e.Cancel and the form stays open.
    ''' </summary>
    Private Sub frmBellerophon_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If bConfirmExit Then
            If cMsgBox("Yes", "No", "Are you sure you want to Exit the System? All Un-Saved work will be lost.", "Exit System", False, False) = 1 Then
                Try
                    ' A failure while removing temporary PO tables is swallowed, so logout and
                    ' screen cleanup still run.
                    DelTempPOTables(Me)
                Catch ex As Exception

                End Try

                LogLogout(Me, "")

                ' The timer is stopped so no more Tick events fire while the form is being torn
                ' down; the unconfirmed branch below does not stop it.
                mTimer.Enabled = False
                ' Tag is converted to Long to identify the screen record to delete; a Tag that
                ' cannot convert raises an exception here.
                DelUserScreen(CType(Tag, Long), Me, UserId)
                CloseOpenForms()
            Else
                e.Cancel = True
            End If
        Else
            ' Without confirmation the same logout, screen-record removal and form closing run,
            ' but the temporary PO tables are not removed.
            LogLogout(Me, "")
            DelUserScreen(CType(Tag, Long), Me, UserId)
            CloseOpenForms()
        End If


    End Sub
    ''' <summary>
    ''' Closes every other open form so that child windows do not outlive the main form.
    ''' </summary>
    Private Sub CloseOpenForms()

        Try
            ' The loop runs backwards because Close removes the form from Application.OpenForms,
            ' which shifts later indices; a forward loop would skip forms. The main form is
            ' skipped because it is already closing.
            For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
                If Not Application.OpenForms(i) Is Me Then
                    Application.OpenForms(i).Close()
                End If
            Next

        Catch ex As Exception
            ' OK.
        End Try
    End Sub
    ''' <summary>
    ''' Scrolls each newly activated navigation group back to its first link.
    ''' </summary>
    Private Sub nbcMain_ActiveGroupChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarGroupEventArgs) Handles nbcMain.ActiveGroupChanged
        Try
            e.Group.TopVisibleLinkIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    Private Sub nbcMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles nbcMain.Click

    End Sub
    ''' <summary>
    ''' Opens Purchasing only after three checks in turn: screen access, a purchasing-power row for
    ''' the staff record linked to this user, and at least one account period.
    ''' </summary>
    Private Sub nbiPurchasing_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiPurchasing.LinkClicked
        Dim bCanPass As Boolean
        Dim STR As String
        Dim REC As ADODB.Recordset
        Dim NoOfRecords As Long
        With Me
            ' sender.name is late bound; the clicked link's Name is the permission key handed to
            ' CanUserAccessNew.
            bCanPass = CanUserAccessNew(Me, Me.Name, sender.name, .UserId.ToString, True, False)
            If bCanPass = True Then
                REC = New ADODB.Recordset
                STR = "SELECT s3PURCHASINGPOWER.STAFFID "
                STR = STR & "FROM s3PURCHASINGPOWER LEFT OUTER JOIN "
                STR = STR & "s3STAFF ON s3PURCHASINGPOWER.STAFFID = s3STAFF.STAFFID "
                ' Conversion.Str: the local STR hides Str(), and STR(.UserId) is that text's character at .UserId.
                STR = STR & "WHERE s3STAFF.USERid =" & Conversion.Str(.UserId)
                ' A keyset cursor is used because ADO reports RecordCount as -1 on a forward-only
                ' cursor; here the real count is needed.
                REC.Open(STR, .myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                NoOfRecords = REC.RecordCount
                REC.Close()
                ' Any number of purchasing-power rows above zero passes; no rows shows the
                ' purchasing-limits message instead.
                bCanPass = NoOfRecords > 0
                If bCanPass = True Then
                    ' Any s3ACCOUNTPERIODS row with SYSID above zero is enough; a count of zero
                    ' shows the accounting-period message.
                    If CondRecordCount(Me, "s3ACCOUNTPERIODS", "SYSID>0") <> 0 Then
                        If bPurchMenu = False Then
                            Dim mymenu As New myPurchasingMenu
                            Dim NewTabPage As New DevExpress.XtraTab.XtraTabPage
                            ' TopLevel must be False before a Form can be added to another
                            ' control's Controls collection; Windows Forms throws if a top-level
                            ' form is added.
                            mymenu.TopLevel = False
                            mymenu.Dock = DockStyle.Fill
                            mymenu.Visible = True
                            mymenu.myDad = Me
                            mymenu.myMum = Me
                            mymenu.MainForm = Me
                            ' The Purchasing menu gets no FormStart call and no LogUserScreen
                            ' record, unlike the Invoices screen.
                            bPurchMenu = True
                            NewTabPage.Controls.Add(mymenu)
                            NewTabPage.Text = "Purchasing"
                            NewTabPage.ImageIndex = 4
                            xtcMain.TabPages.Add(NewTabPage)
                            xtcMain.SelectedTabPage = NewTabPage
                        Else
                            ' The caption given here must match the Text the tab was created with.
                            SelectNewTabPage(xtcMain, "Purchasing")
                        End If
                    Else
                        cMsgBoxOK("Ok", "There appears to be no accounting period information setup in the 'Company Information' section in system options.", "Information", False, False)
                    End If
                Else
                    cMsgBoxOK("Ok", "You don't have the relevant Purchasing limits Setup. Please see your Line Manager for further details.", "Purchasing Error", False, False)
                End If
            End If
        End With
    End Sub
    Private Sub nbiSecCodes_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiSecCodes.LinkClicked

    End Sub
    ''' <summary>
    ''' Same access-then-create-or-reselect pattern, with the Invoices screen started and its use
    ''' logged.
    ''' </summary>
    Private Sub nbiInvoices_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiInvoices.LinkClicked
        With Me
            If CanUserAccessNew(Me, Me.Name, sender.name, .UserId.ToString, True, False) = True Then
                If bInv = False Then
                    Dim mymenu As New frmInvoices
                    Dim NewTabPage As New DevExpress.XtraTab.XtraTabPage
                    mymenu.TopLevel = False
                    mymenu.Dock = DockStyle.Fill
                    mymenu.Visible = True
                    mymenu.myDad = Me
                    mymenu.mymum = Me
                    bInv = True
                    NewTabPage.Controls.Add(mymenu)
                    NewTabPage.Text = "Invoices"
                    NewTabPage.ImageIndex = 0
                    xtcMain.TabPages.Add(NewTabPage)
                    xtcMain.SelectedTabPage = NewTabPage
                    ' FormStart runs after the tab is added and selected, so the child starts
                    ' while already hosted.
                    mymenu.FormStart()
                    ' The value returned by LogUserScreen is kept in the child's Tag, recorded
                    ' under the caption of the active navigation group and the tab text.
                    mymenu.Tag = LogUserScreen(.UserId, .nbcMain.ActiveGroup.Caption, NewTabPage.Text, Me)
                Else
                    SelectNewTabPage(xtcMain, "Invoices")
                End If
            End If

        End With
    End Sub
    ''' <summary>
    ''' Opens the Credit Notes tab with the same checks, start-up and logging as Invoices; unlike
    ''' the other handlers it is Public.
    ''' </summary>
    Public Sub nbiCreditNotes_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCreditNotes.LinkClicked
        With Me
            If CanUserAccessNew(Me, Me.Name, sender.name, .UserId.ToString, True, False) = True Then
                If bCredit = False Then
                    Dim mycredit As frmCredit
                    Dim NewTabPage As New DevExpress.XtraTab.XtraTabPage
                    mycredit = New frmCredit
                    mycredit.TopLevel = False
                    mycredit.Dock = DockStyle.Fill
                    mycredit.Visible = True
                    mycredit.myDad = Me
                    mycredit.mymum = Me
                    bCredit = True
                    NewTabPage.Controls.Add(mycredit)
                    NewTabPage.Text = "Credit Notes"
                    NewTabPage.ImageIndex = 1
                    xtcMain.TabPages.Add(NewTabPage)
                    xtcMain.SelectedTabPage = NewTabPage
                    mycredit.FormStart()
                    mycredit.Tag = LogUserScreen(.UserId, .nbcMain.ActiveGroup.Caption, NewTabPage.Text, Me)
                Else
                    SelectNewTabPage(xtcMain, "Credit Notes")
                End If
            End If

        End With
    End Sub
    ''' <summary>
    ''' User Options has no access check, so any logged-in user can open it.
    ''' </summary>
    Private Sub bbiUserOptions_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiUserOptions.ItemClick
        With Me
            If bUserMenu = False Then
                Dim NewTabPage As New DevExpress.XtraTab.XtraTabPage
                Dim myUserM As New myUserMenu
                myUserM.TopLevel = False
                myUserM.Dock = DockStyle.Fill
                myUserM.Visible = True
                myUserM.myDad = Me
                myUserM.myMum = Me
                bUserMenu = True
                NewTabPage.Controls.Add(myUserM)
                NewTabPage.Text = "User Options"
                NewTabPage.ImageIndex = 5
                xtcMain.TabPages.Add(NewTabPage)
                xtcMain.SelectedTabPage = NewTabPage
            Else
                SelectNewTabPage(xtcMain, "User Options")
            End If
        End With
    End Sub
    Private Sub bbiSystemOptions_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSystemOptions.ItemClick
        With Me
            ' The permission key is the Name of the item at index 1 of sender's Items collection,
            ' not the clicked item e.Item.
            If CanUserAccessNew(Me, Me.Name, sender.Items.Item(1).Name, .UserId.ToString, True, False) Then
                If bSystemMenu = False Then
                    Dim NewTabPage As New DevExpress.XtraTab.XtraTabPage
                    Dim mySysM As New mySysMenu
                    mySysM.TopLevel = False
                    mySysM.Dock = DockStyle.Fill
                    mySysM.Visible = True
                    mySysM.myDad = Me
                    mySysM.myMum = Me
                    bSystemMenu = True
                    ' The help-desk flag wins when both flags are set. Both builds hide the same
                    ' buttons, and only the help-desk build also hides RibbonPageGroup2.
                    If cnstbHelpDeskVer Then
                        mySysM.bbiUserInScreens.Visibility = BarItemVisibility.Never
                        mySysM.bbiPDASetup.Visibility = BarItemVisibility.Never
                        mySysM.bbiWebSetup.Visibility = BarItemVisibility.Never
                        mySysM.bbiPurchManage.Visibility = BarItemVisibility.Never
                        mySysM.bbiSalesOrdMaint.Visibility = BarItemVisibility.Never
                        mySysM.RibbonPageGroup2.Visible = False
                        mySysM.bbiSysAlerts.Visibility = BarItemVisibility.Never
                        mySysM.bbiRepStore.Visibility = BarItemVisibility.Never
                        mySysM.bbiReportAdmin.Visibility = BarItemVisibility.Never
                        mySysM.bbiSQLTool.Visibility = BarItemVisibility.Never
                    ElseIf cnstbCRMVer Then
                        mySysM.bbiUserInScreens.Visibility = BarItemVisibility.Never
                        mySysM.bbiPDASetup.Visibility = BarItemVisibility.Never
                        mySysM.bbiWebSetup.Visibility = BarItemVisibility.Never
                        mySysM.bbiPurchManage.Visibility = BarItemVisibility.Never
                        mySysM.bbiSalesOrdMaint.Visibility = BarItemVisibility.Never
                        mySysM.bbiSysAlerts.Visibility = BarItemVisibility.Never
                        mySysM.bbiRepStore.Visibility = BarItemVisibility.Never
                        mySysM.bbiReportAdmin.Visibility = BarItemVisibility.Never
                        mySysM.bbiSQLTool.Visibility = BarItemVisibility.Never
                    End If
                    NewTabPage.Controls.Add(mySysM)
                    NewTabPage.Text = "System Options"
                    NewTabPage.ImageIndex = 6
                    xtcMain.TabPages.Add(NewTabPage)
                    xtcMain.SelectedTabPage = NewTabPage
                    ' FormLoad runs only after the menu has been placed on its tab and items have
                    ' been hidden.
                    mySysM.FormLoad()
                Else
                    SelectNewTabPage(xtcMain, "System Options")
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns the picture of the staff member with user id mID, or Nothing when no image row
    ''' exists.
    ''' </summary>
    Public Function GetMyPic(ByVal mID As Long) As Image
        Dim REC As ADODB.Recordset
        Dim ST As ADODB.Stream
        Dim STR As String
        REC = New ADODB.Recordset
        ST = New ADODB.Stream

        GetMyPic = Nothing

        ' Only the first matching row is used if a staff member has several images.
        STR = "SELECT a.*,b.* FROM s3STAFF a INNER JOIN s3STAFFIMAGES b ON a.SYSID=b.STAFFID where a.USERID=" & mID.ToString & ";"
        REC.Open(STR, myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If REC.RecordCount > 0 Then
            With ST
                ' The binary field is first written to a temp file, then read back with a
                ' FileStream.
                .Type = ADODB.StreamTypeEnum.adTypeBinary
                .Open()
                .Write(REC.Fields("IMAGE"))
                ' Option 2 is adSaveCreateOverWrite, so each call replaces the same newtemp.jpg.
                .SaveToFile(cnstFILEPATH & "newtemp.jpg", 2)
                .Close()
            End With
            ST = Nothing
            'retrieve newly saved file
            Dim fs As New FileStream(cnstFILEPATH & "newtemp.jpg", FileMode.Open, FileAccess.Read)
            Dim fsImg As Image = Image.FromStream(fs)
            ' GDI+ needs the source stream to stay open for the life of an Image made by
            ' FromStream; copying into a new Bitmap lets the stream and the first image be closed
            ' at once.
            GetMyPic = New Bitmap(fsImg)
            fsImg.Dispose()
            fs.Close()
        End If
        REC.Close()
    End Function
    ''' <summary>
    ''' mNo is a row index into lvMessageQueUe. Sub-item 0 is the message id, 1 the sender's user
    ''' id, and 2 and 3 form the caption text.
    ''' </summary>
    Public Sub getMessage(ByVal mNo As Short)
        Try
            Dim myBtnMsg As New BarButtonItem
            Dim myToolTip As New DevExpress.Utils.SuperToolTip
            Dim myToolTipItem As New DevExpress.Utils.SuperToolTipSetupArgs
            Dim mMyPic As Image
            Dim mTTit As String
            ' The sub-item text is converted implicitly to the Long that GetMyPic expects, and the
            ' picture is scaled to 50 by 50.
            mMyPic = ScaleImage(GetMyPic(lvMessageQueUe.Items(mNo).SubItems(1).Text), 50, 50)
            myBtnMsg.Glyph = mMyPic
            mTTit = lvMessageQueUe.Items(mNo).SubItems(2).Text & ": " & lvMessageQueUe.Items(mNo).SubItems(3).Text
            ' Captions are cut to 30 characters plus "...". A 42-character title shows its first
            ' 30 characters and "...", while the tooltip keeps all 42.
            If Len(mTTit) > 30 Then
                myBtnMsg.Caption = Mid(mTTit, 1, 30) & "..."
            Else
                myBtnMsg.Caption = mTTit
            End If
            myToolTipItem.Contents.Text = mTTit
            myToolTipItem.Contents.Image = mMyPic
            myToolTip.Setup(myToolTipItem)
            myBtnMsg.SuperTip = myToolTip
            mLastMessage = mNo
            ' The message id is stored as the button Id so that myBtnMsg_ItemClick can pass it to
            ' CheckSystem.
            myBtnMsg.Id = CType(lvMessageQueUe.Items(mNo).SubItems(0).Text, Integer)
            ribsMain.ItemLinks.Add(myBtnMsg)
            ' The click handler is attached by code because these buttons are built at run time.
            AddHandler myBtnMsg.ItemClick, AddressOf myBtnMsg_ItemClick

            ' One ribbon link is left out of the count. With 4 links and iTotMsgCnt of 10, the
            ' caption reads "3 Message(s) of 10:".
            bsiMsg.Caption = (ribsMain.ItemLinks.Count - 1).ToString & " Message(s) of " & iTotMsgCnt.ToString & ":"
        Catch ex As Exception
            mNo = 0
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the user who sent message messID has the username "system".
    ''' </summary>
    Public Function CheckSystem(ByVal messID As String) As Boolean
        Dim STR As String
        Dim REC As ADODB.Recordset
        CheckSystem = False
        ' CLng runs outside the Try, so a messID that is not numeric throws to the caller.
        STR = "SELECT     s3USER.USERNAME FROM s3USERMESSAGES INNER JOIN  s3USER ON s3USERMESSAGES.USERSENTID = s3USER.SYSID where s3USERMESSAGES.SYSID=" & CLng(messID).ToString

        REC = New ADODB.Recordset
        REC.ActiveConnection = myConnection
        REC.Open(STR)
        Try
            ' MoveFirst on an empty recordset throws; the Catch then leaves the result False.
            REC.MoveFirst()
            If REC.Fields("USERNAME").Value.ToString = "system" Then
                CheckSystem = True
            End If
        Catch ex As Exception

        End Try
        REC.Close()

    End Function
    Public Sub myBtnMsg_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        ' The integer button Id is converted implicitly to the String parameter of CheckSystem.
        If CheckSystem(e.Item.Id) Then
            With Me
                If bSysAlerts = False Then
                    Dim NewTabPage As New DevExpress.XtraTab.XtraTabPage
                    Dim mySys As New frmSysAlerts
                    mySys.TopLevel = False
                    mySys.Dock = DockStyle.Fill
                    mySys.Visible = True
                    mySys.myDad = Me
                    mySys.mymum = Me
                    mySys.MainForm = Me
                    bSysAlerts = True
                    NewTabPage.Controls.Add(mySys)
                    NewTabPage.Text = "My System Alerts"
                    NewTabPage.ImageIndex = 28
                    xtcMain.TabPages.Add(NewTabPage)
                    xtcMain.SelectedTabPage = NewTabPage
                    mySys.FormLoad()
                Else
                    SelectNewTabPage(xtcMain, "My System Alerts")
                End If
            End With
        Else
            ' Messages from any other sender open the user interaction screen instead of system
            ' alerts.
            With Me
                If bMyInteract = False Then
                    Dim NewTabPage As New DevExpress.XtraTab.XtraTabPage
                    Dim mySysM As New frmUserInteraction
                    mySysM.Dock = DockStyle.Fill
                    mySysM.Visible = True
                    mySysM.myDad = Me
                    mySysM.myMum = Me
                    bMyInteract = True
                    NewTabPage.Controls.Add(mySysM)
                    NewTabPage.Text = "My User Interaction"
                    NewTabPage.ImageIndex = 26
                    xtcMain.TabPages.Add(NewTabPage)
                    xtcMain.SelectedTabPage = NewTabPage
                    mySysM.frmStart()
                Else
                    SelectNewTabPage(xtcMain, "My User Interaction")
                End If
            End With
        End If

    End Sub
    ''' <summary>
    ''' The ? placeholder is positional: OleDb ignores the parameter name, so only the order of
    ''' added parameters matters.
    ''' </summary>
    Private Sub DelMessage(ByVal myMsgID As String)
        Dim mySQLstring As String
        Dim Comm As OleDb.OleDbCommand
        mySQLstring = "DELETE FROM s3USERMESSAGES WHERE SYSID=?"
        Comm = New OleDb.OleDbCommand
        Comm.Connection = myOleConnection
        Comm.CommandText = mySQLstring
        Comm.Parameters.AddWithValue("@SYSID", CLng(myMsgID))
        ' ExecuteScalar runs the DELETE; its return value is not used.
        Comm.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Opens the Process Planning tab with the usual access check, start-up and LogUserScreen
    ''' record.
    ''' </summary>
    Private Sub nbiProdPlanning_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiProdPlanning.LinkClicked
        With Me
            If CanUserAccessNew(Me, Me.Name, sender.name, .UserId.ToString, True, False) Then
                If bProdPlan = False Then
                    Dim NewTabPage As New DevExpress.XtraTab.XtraTabPage
                    Dim myest As New frmManuCutSched
                    myest.TopLevel = False
                    myest.Dock = DockStyle.Fill
                    myest.Visible = True
                    myest.myDad = Me
                    myest.mymum = Me
                    myest.MainForm = Me
                    bProdPlan = True
                    NewTabPage.Controls.Add(myest)
                    NewTabPage.Text = "Process Planning"
                    NewTabPage.ImageIndex = 31
                    xtcMain.TabPages.Add(NewTabPage)
                    xtcMain.SelectedTabPage = NewTabPage
                    myest.FormStart()
                    myest.Tag = LogUserScreen(.UserId, .nbcMain.ActiveGroup.Caption, NewTabPage.Text, Me)
                Else
                    SelectNewTabPage(xtcMain, "Process Planning")
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same create-or-reselect pattern, but here FormStart runs before the tab is added and
    ''' selected.
    ''' </summary>
    Private Sub nbiCuttingLists_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCuttingLists.LinkClicked
        With Me
            If CanUserAccessNew(Me, Me.Name, sender.name, .UserId.ToString, True, False) Then
                If bCutLists = False Then
                    Dim myEst As frmManuCutList
                    Dim NewTabPage As New DevExpress.XtraTab.XtraTabPage
                    myEst = New frmManuCutList
                    myEst.TopLevel = False
                    myEst.Dock = DockStyle.Fill
                    myEst.Visible = True
                    myEst.myDad = Me
                    myEst.mymum = Me
                    myEst.MainForm = Me
                    bCutLists = True
                    NewTabPage.Controls.Add(myEst)
                    NewTabPage.Text = "Process Lists"
                    NewTabPage.ImageIndex = 32
                    myEst.FormStart()
                    xtcMain.TabPages.Add(NewTabPage)
                    xtcMain.SelectedTabPage = NewTabPage
                    myEst.Tag = LogUserScreen(.UserId, .nbcMain.ActiveGroup.Caption, NewTabPage.Text, Me)
                Else
                    SelectNewTabPage(xtcMain, "Process Lists")
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens Machine Queues; once formstart has run, allowMachineBtns(False) is called.
    ''' </summary>
    Private Sub nbiSawQueues_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiSawQueues.LinkClicked
        With Me
            If CanUserAccessNew(Me, Me.Name, sender.name, .UserId.ToString, True, False) Then
                If bmysawqueue = False Then
                    Dim mysaw As New frmMachines
                    Dim NewTabPage As New DevExpress.XtraTab.XtraTabPage
                    mysaw.TopLevel = False
                    mysaw.Dock = DockStyle.Fill
                    mysaw.Visible = True
                    mysaw.myDad = Me
                    mysaw.myMum = Me
                    bmysawqueue = True
                    NewTabPage.Controls.Add(mysaw)
                    NewTabPage.Text = "Machine Queues"
                    NewTabPage.ImageIndex = 36
                    xtcMain.TabPages.Add(NewTabPage)
                    xtcMain.SelectedTabPage = NewTabPage
                    mysaw.formstart()
                    mysaw.allowMachineBtns(False)
                    mysaw.Tag = LogUserScreen(.UserId, .nbcMain.ActiveGroup.Caption, NewTabPage.Text, Me)
                Else
                    SelectNewTabPage(xtcMain, "Machine Queues")
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the Orders Awaiting Processing tab after the access check and logs its use.
    ''' </summary>
    Private Sub nbiOrdsAwaitingCut_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiOrdsAwaitingCut.LinkClicked
        With Me
            If CanUserAccessNew(Me, Me.Name, sender.name, .UserId.ToString, True, False) Then
                If bOrders = False Then
                    Dim NewTabPage As DevExpress.XtraTab.XtraTabPage
                    Dim WBORD As New frmmanuViewOrders
                    NewTabPage = New DevExpress.XtraTab.XtraTabPage
                    WBORD.TopLevel = False
                    WBORD.Dock = DockStyle.Fill
                    WBORD.Visible = True
                    WBORD.myDad = Me
                    WBORD.mymum = Me
                    WBORD.MainForm = Me
                    bOrders = True
                    NewTabPage.Controls.Add(WBORD)
                    NewTabPage.Text = "Orders Awaiting Processing"
                    NewTabPage.ImageIndex = 34
                    xtcMain.TabPages.Add(NewTabPage)
                    xtcMain.SelectedTabPage = NewTabPage
                    WBORD.formStart()
                    WBORD.Tag = LogUserScreen(.UserId, .nbcMain.ActiveGroup.Caption, NewTabPage.Text, Me)
                Else
                    SelectNewTabPage(xtcMain, "Orders Awaiting Processing")
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the Missing Parts tab after the access check and logs its use.
    ''' </summary>
    Private Sub nbiMillMissParts_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiMillMissParts.LinkClicked
        With Me

            If CanUserAccessNew(Me, Me.Name, sender.name, .UserId.ToString, True, False) Then
                If bMiss = False Then
                    Dim MM As New frmMillMiss
                    Dim NewTabPage As New DevExpress.XtraTab.XtraTabPage
                    MM.TopLevel = False
                    MM.Dock = DockStyle.Fill
                    MM.Visible = True
                    MM.myDad = Me
                    MM.myMum = Me
                    bMiss = True
                    NewTabPage.Controls.Add(MM)
                    NewTabPage.Text = "Missing Parts"
                    NewTabPage.ImageIndex = 35
                    xtcMain.TabPages.Add(NewTabPage)
                    xtcMain.SelectedTabPage = NewTabPage
                    MM.FormStart()
                    MM.Tag = LogUserScreen(.UserId, .nbcMain.ActiveGroup.Caption, NewTabPage.Text, Me)
                Else
                    SelectNewTabPage(xtcMain, "Missing Parts")
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Factory Orders has no access check, and the new form is also kept in myBrotherFactOrd.
    ''' </summary>
    Private Sub nbiFactOrds_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiFactOrds.LinkClicked
        With Me
            If bFactOrders = False Then
                Dim FO As frmFactOrders2
                Dim NewTabPage As New DevExpress.XtraTab.XtraTabPage
                FO = New frmFactOrders2
                FO.TopLevel = False
                FO.Dock = DockStyle.Fill
                FO.Visible = True
                FO.myDad = Me
                FO.mymum = Me
                myBrotherFactOrd = FO
                FO.MainForm = Me
                bFactOrders = True
                NewTabPage.Controls.Add(FO)
                NewTabPage.Text = "Factory Orders"
                NewTabPage.ImageIndex = 33
                xtcMain.TabPages.Add(NewTabPage)
                xtcMain.SelectedTabPage = NewTabPage
                FO.FormStart()
                FO.Tag = LogUserScreen(.UserId, .nbcMain.ActiveGroup.Caption, NewTabPage.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "Factory Orders")
            End If
        End With
    End Sub
End Class
