' Opens each module screen from the navigation bar as a child form embedded in a tab of the main
' tab control, and installs process-wide handlers that record unhandled exceptions in a database
' table and show them to the user. Each link handler first checks the user's access, then uses a
' per-screen Boolean flag so that only one tab per screen is created; a later click reselects that
' tab by its caption. The embedded form gets back-references to this form and, for most screens, a
' screen-use log result kept in its Tag. On load a hover-help handler is attached to every
' control, and a check item saves the user's show-help preference.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class frmBellerophon
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "Form Flags"
#End Region


#Region "Links"

    ''' <summary>
    ''' Opens Stock Transactions with the date filter preset to the last two months, so the where
    ''' clause from getMonths matches the date pickers. No LogUserScreen call is made for this
    ''' screen.
    ''' </summary>
    Private Sub nbiStockTrans_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiStockTrans.LinkClicked
        If CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) Then
            ' The flag alone stops a second click from adding a duplicate tab; the Else branch
            ' finds the existing tab by the exact caption set below.
            If Not bStockTrans Then
                Dim frmM As New frmStockTrans
                Dim newp As New DevExpress.XtraTab.XtraTabPage
                frmM.TopLevel = False
                frmM.Dock = DockStyle.Fill
                frmM.Visible = True
                frmM.myDad = Me
                frmM.myMum = Me
                bStockTrans = True
                newp.Controls.Add(frmM)
                newp.Text = "Stock Transactions"
                frmM.chDateSearch.Checked = True
                frmM.dtFrom.DateTime = Date.Now.AddMonths(-2)
                frmM.dtTo.DateTime = Date.Now
                newp.ImageIndex = 53
                frmM.popControls(getMonths)
                ' bLoaded is set only after popControls has filled the form.
                frmM.bLoaded = True
                xtcMain.TabPages.Add(newp)
                xtcMain.SelectedTabPage = newp
            Else
                SelectNewTabPage(xtcMain, "Stock Transactions")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a where fragment on dDate from two months back to today, inclusive. The upper bound
    ''' is tomorrow because the dates carry no time, so a plain today bound would drop rows later
    ''' than midnight today. For example, on the 15th of a month the range runs from the 15th two
    ''' months earlier to the 16th of this month. The leading space lets it be appended straight
    ''' after another keyword, and the dates are written month first whatever the machine's locale.
    ''' </summary>
    Function getMonths() As String
        Dim s As String = ""
        Dim dFrom, dTo As Date
        dFrom = Date.Now.AddMonths(-2)
        dTo = Date.Now
        s = " dDate between '" & Format(dFrom, "MM/dd/yyyy") & "' AND '" & Format(dTo.AddDays(1), "MM/dd/yyyy") & "'"
        Return s
    End Function

    ''' <summary>
    ''' Shows the switch-user dialog modally, passing this form so the dialog can act on the main
    ''' window.
    ''' </summary>
    Private Sub bbiSwitchUser_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSwitchUser.ItemClick
        Dim frms As New frmswitchuser
        frms.myDad = Me
        frms.ShowDialog()
    End Sub

    ''' <summary>
    ''' Hover-help handler attached by ItterateControls. sender is an Object, so Text and Name are
    ''' resolved at run time; a control with no Text, or with an empty one, falls back to the
    ''' caption "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sMessage As String
        Try
            sMessage = sender.text
        Catch ex As Exception
            sMessage = "Help"
        End Try
        If sMessage = "" Then
            sMessage = "Help"
        End If
        ' Unlike Text, the Name lookup is not inside a Try.
        ShowHelp(Me.Name, sender.Name, Me, sMessage, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, handling a control's children before hooking the control
    ''' itself, so every control at every depth gets DoHelp. AddHandler does not check for an
    ''' existing handler, so walking the same controls twice would show help twice per hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        'GO THROUGH ALL CONTROLS AND TRY TO ADD A MOUSEHOVER EVENT
        Dim cCont As Control
        For Each cCont In ParentCont.Controls
            If cCont.Controls.Count > 0 Then
                Call ItterateControls(cCont)
            End If
            Try
                AddHandler cCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Runs once at load, so only controls that exist then get hover help; forms added later as
    ''' tabs by the link handlers are not walked here.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' The in-memory setting changes before the database write, and any failure of the write is
    ''' swallowed, so the setting can hold for this session without being saved.
    ''' </summary>
    Private Sub BarCheckItem1_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem1.CheckedChanged
        cnstShowHelp = BarCheckItem1.Checked
        Try
            Using oCmd As New OleDbCommand
                Dim sSql As String = "update s3user set showhelp = ? where sysid = ?"
                oCmd.Connection = myOleConnection
                oCmd.CommandText = sSql
                ' OLE DB matches the ? placeholders by position, not by name, so these two
                ' parameters must stay in the same order as in the SQL.
                oCmd.Parameters.AddWithValue("@showhelp", cnstShowHelp.ToString)
                oCmd.Parameters.AddWithValue("@sysid", UserId.ToString)
                oCmd.ExecuteScalar()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only raises the flag; this handler never clears it or stops the timer.
    ''' </summary>
    Private Sub HelpTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpTimer.Tick
        bHelpTime = True
    End Sub

    ''' <summary>
    ''' Dispatch Types: FormStart runs only after the tab has been added and selected. The log entry
    ''' is made under the caption of the active navigation group.
    ''' </summary>
    Private Sub nbiDispTypes_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiDispTypes.LinkClicked
        If CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, True) Then

            If Not bDispTypes Then
                Dim newp As New DevExpress.XtraTab.XtraTabPage
                Dim frmM As New frmDispTypes
                frmM.TopLevel = False
                frmM.Dock = DockStyle.Fill
                frmM.Visible = True
                frmM.myDad = Me
                frmM.myMum = Me
                frmM.MainForm = Me
                bDispTypes = True
                newp.Controls.Add(frmM)
                newp.Text = "Dispatch Types"
                newp.ImageIndex = 52
                xtcMain.TabPages.Add(newp)
                xtcMain.SelectedTabPage = newp
                frmM.FormStart()
                frmM.Tag = LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, newp.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "Dispatch Types")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Customers uses the older CanUserAccess check. Here FormStart runs before the page joins the
    ''' tab control.
    ''' </summary>
    Private Sub nbiCustomers_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCustomers.LinkClicked
        If CanUserAccess(Me, Me.Name, sender.Name, UserId.ToString, False) Then
            Dim frmC As New frmCusts
            If Not bCustomerNew Then
                frmC.TopLevel = False
                frmC.Dock = DockStyle.Fill
                frmC.Visible = True
                frmC.myDad = Me
                frmC.mymum = Me
                frmC.MainForm = Me
                bCustomerNew = True
                Dim nPage As New DevExpress.XtraTab.XtraTabPage
                nPage.Controls.Add(frmC)
                nPage.Text = "Customers"
                nPage.ImageIndex = 48
                frmC.FormStart()
                xtcMain.TabPages.Add(nPage)
                xtcMain.SelectedTabPage = nPage
                frmC.Tag = LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, nPage.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "Customers")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stock Book In/Out: no start routine is called, so any loading is left to the form itself.
    ''' </summary>
    Private Sub nbiStockBookInOut_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiStockBookInOut.LinkClicked
        If CanUserAccess(Me, Me.Name, sender.Name, UserId.ToString, False) Then
            Dim frmS As New frmStockBookInOut
            If Not bStockBookInOut Then
                frmS.TopLevel = False
                frmS.Dock = DockStyle.Fill
                frmS.Visible = True
                frmS.myDad = Me
                frmS.myMum = Me
                bStockBookInOut = True
                Dim nPage As New DevExpress.XtraTab.XtraTabPage
                nPage.Controls.Add(frmS)
                nPage.Text = "Stock Book In/Out"
                nPage.ImageIndex = 10
                xtcMain.TabPages.Add(nPage)
                xtcMain.SelectedTabPage = nPage
                frmS.Tag = LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, nPage.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "Stock Book In/Out")

            End If
        End If
    End Sub

    ''' <summary>
    ''' Stock Blocking: same steps as Customers, except that FormStart runs after the tab has been
    ''' selected.
    ''' </summary>
    Private Sub nbiStockCustBlock_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiStockCustBlock.LinkClicked
        If CanUserAccess(Me, Me.Name, sender.Name, UserId.ToString, False) Then
            Dim frmS As New frmStockCustTypeBlock
            If Not bStockCustTypeBlock Then
                frmS.TopLevel = False
                frmS.Dock = DockStyle.Fill
                frmS.Visible = True
                frmS.myDad = Me
                frmS.myMum = Me
                bStockCustTypeBlock = True
                Dim nPage As New DevExpress.XtraTab.XtraTabPage
                nPage.Controls.Add(frmS)
                nPage.Text = "Stock Blocking"
                nPage.ImageIndex = 48
                xtcMain.TabPages.Add(nPage)
                xtcMain.SelectedTabPage = nPage
                frmS.FormStart()
                frmS.Tag = LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, nPage.Text, Me)

            Else
                SelectNewTabPage(xtcMain, "Stock Blocking")

            End If
        End If
    End Sub

    ''' <summary>
    ''' CRM Campaigns: only myDad is set. initPage runs after the page is added but before it is
    ''' selected.
    ''' </summary>
    Private Sub nbiCRMCampaign_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCRMCampaign.LinkClicked
        If CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, True) Then
            If Not bCRMCampaigns Then
                Dim newp As New DevExpress.XtraTab.XtraTabPage
                Dim frmcamp As New frmCampaigns
                frmcamp.TopLevel = False
                frmcamp.Dock = DockStyle.Fill
                frmcamp.Visible = True
                frmcamp.myDad = Me
                bCRMCampaigns = True
                newp.Controls.Add(frmcamp)
                newp.Text = "CRM Campaigns"
                newp.ImageIndex = 23
                xtcMain.TabPages.Add(newp)
                frmcamp.initPage()
                xtcMain.SelectedTabPage = newp
                frmcamp.Tag = LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, newp.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "CRM Campaigns")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stock Texture: the grids are filled with -1 as their argument, then the material and texture
    ''' lists, and then resetScreen. On one Windows domain name the texture tab headers are shown
    ''' and a label designer is embedded in the stock label tab; on any other domain the headers are
    ''' hidden and the first page is forced.
    ''' </summary>
    Private Sub nbiStockTexture_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiStockTexture.LinkClicked
        If CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, True) Then
            If Not bStockTexture Then
                Dim newp As New DevExpress.XtraTab.XtraTabPage
                Dim frmcamp As New frmStockTexture
                newp.BorderStyle = BorderStyle.None

                frmcamp.TopLevel = False
                frmcamp.Dock = DockStyle.Fill
                frmcamp.Visible = True
                frmcamp.myDad = Me
                bStockTexture = True
                newp.Controls.Add(frmcamp)
                newp.Text = "Stock Texture"
                newp.ImageIndex = 23
                xtcMain.TabPages.Add(newp)
                frmcamp.popMatTextsGrid(-1)
                frmcamp.popTextsGrid(-1)
                frmcamp.popMaterials()
                frmcamp.popTextures()
                frmcamp.resetScreen()
                xtcMain.SelectedTabPage = newp
                frmcamp.Tag = LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, newp.Text, Me)
                If SystemInformation.UserDomainName = "EVVOTIA" Then
                    frmcamp.tcTextures.ShowTabHeader = DevExpress.Utils.DefaultBoolean.True
                    Dim cat As New frmDesignLabel
                    cat.myDAD = Me
                    ' Clears the tab before adding the designer, so only one label designer ever
                    ' sits in it.
                    frmcamp.tbStockLabel.Controls.Clear()
                    ' bFirstLoad stays True across formStart, loadLB and controlActivate, and is
                    ' cleared only after all three have run.
                    cat.bFirstLoad = True
                    cat.TopLevel = False
                    cat.Dock = DockStyle.Fill
                    cat.Visible = True
                    cat.myDAD = Me
                    frmcamp.tbStockLabel.Controls.Add(cat)
                    cat.formStart()
                    cat.loadLB()
                    cat.controlActivate(False)
                    cat.bFirstLoad = False
                Else
                    frmcamp.tcTextures.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
                    frmcamp.tcTextures.SelectedTabPageIndex = 0
                End If
            Else
                SelectNewTabPage(xtcMain, "Stock Texture")
            End If
        End If
    End Sub

    ''' <summary>
    ''' PO Invoicing: FormStart runs before the page is added. Focus goes to the PO search box only
    ''' after the tab is selected, because a control cannot take focus until it is visible.
    ''' </summary>
    Private Sub nbiPOInv_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiPOInv.LinkClicked
        If CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) Then
            If Not bPOInv Then
                Dim newp As New DevExpress.XtraTab.XtraTabPage
                Dim frmpo As New frmPOInv
                frmpo.TopLevel = False
                frmpo.Dock = DockStyle.Fill
                frmpo.Visible = True
                frmpo.myDad = Me
                frmpo.mymum = Me
                bPOInv = True
                newp.Controls.Add(frmpo)
                newp.Text = "PO Invoicing"
                newp.ImageIndex = 8
                frmpo.FormStart()
                xtcMain.TabPages.Add(newp)
                xtcMain.SelectedTabPage = newp
                frmpo.txtFindPO.Focus()

                'THIS HAS TO BE DONE AS LAST.
                frmpo.Tag = LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, newp.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "PO Invoicing")
            End If
        End If
    End Sub

#End Region


#Region "Unhandled Errors"
    ''' <summary>
    ''' Hooks two events: AppDomain.UnhandledException, for exceptions on any thread that nothing
    ''' caught, and Application.ThreadException, for exceptions escaping the Windows Forms UI
    ''' message loop. Each call adds another handler, so calling this twice would log and show each
    ''' error twice.
    ''' </summary>
    Private Sub SetupErrorTrapping()
        Dim _appDomain As AppDomain

        _appDomain = AppDomain.CurrentDomain
        AddHandler _appDomain.UnhandledException, AddressOf MYExnHandler
        AddHandler System.Windows.Forms.Application.ThreadException, AddressOf MYThreadHandler

    End Sub

    ''' <summary>
    ''' Logs and shows an exception that reached the AppDomain. ExceptionObject is typed as Object
    ''' and is assigned to an Exception by implicit conversion. Handling this event does not stop
    ''' the process from terminating.
    ''' </summary>
    Private Sub MYExnHandler(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Dim ex As Exception
        ex = e.ExceptionObject
        Dim msg As String
        Dim sSqlFlds As String = "vERRMESSAGE,vERRDETAIL,vSYSVER,vBUILD,iUSERID,dDATETIME,bRESOLVED"
        Dim sSqlVals As String = ""

        Dim lVer As String = Application.ProductVersion
        Dim s As String = ""
        Dim vdesc As String = ""
        Dim iPoint As Short = 0
        Dim iPosition As Short = 0
        Try
            ' ApplicationIdentity is Nothing when the application was not started through a
            ' deployment manifest; the error is then swallowed and vdesc stays empty.
            vdesc = System.AppDomain.CurrentDomain.ApplicationIdentity.FullName
        Catch ex1 As Exception

        End Try
        Try
            If vdesc.Contains("Version") Then
                ' InStr is 1-based, and adding 8 skips the seven letters of "Version" plus the
                ' following "=". For a FullName containing "Version=a.b.c.d, Culture=...", the
                ' loop collects "a.b.c.d" and stops at the comma.
                iPoint = InStr(vdesc, "Version", CompareMethod.Text)
                iPoint = iPoint + 8
                For iPosition = iPoint To Len(vdesc)
                    If Mid(vdesc, iPosition, 1) <> "," Then
                        s = s & Mid(vdesc, iPosition, 1)
                    Else
                        Exit For
                    End If
                Next
            End If
        Catch ex1 As Exception
            s = "Unknown"
        End Try

        ' An empty result means no Version token was found, or nothing followed it.
        If Trim(s) = "" Then
            s = "Unknown"
        End If

        msg = "'" & ex.Message & "'" & _
           vbNewLine & vbNewLine & _
           ex.Source & vbNewLine & _
           ex.StackTrace
        Try
            ' Values are listed in the same order as the seven columns in sSqlFlds. Source and
            ' stack trace share vERRDETAIL, joined by a newline; vSYSVER gets ProductVersion and
            ' vBUILD the version taken from the identity. Each row starts with bRESOLVED set to
            ' 'False'.
            sSqlVals = "'" & CheckString(ex.Message) & "','" & _
           CheckString(ex.Source) & vbNewLine & _
           CheckString(ex.StackTrace) & "','" & _
           lVer & "','" & _
           s & "'," & _
           UserId.ToString & ",'"
            sSqlVals = sSqlVals & Format(Now(), "MM/dd/yyyy HH:mm") & "','False'"
            ' Any failure while building or inserting the row is swallowed, so the message box
            ' below still appears.
            InsertData("agUNHANDLEDEXCEPTIONS", sSqlFlds, sSqlVals, Me)
        Catch ex1 As Exception

        End Try
        cMsgBoxBig("Ok", "Cancel", msg, "An Error has occurred in Bellerophon. Please Contact Support.")
    End Sub

    ''' <summary>
    ''' Same logging and message as MYExnHandler, but for UI-thread exceptions. Because a
    ''' ThreadException handler is attached, the application keeps running after this returns
    ''' instead of closing.
    ''' </summary>
    Private Sub MYThreadHandler(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        Dim ex As Exception
        ex = e.Exception
        Dim msg As String = ""
        Dim sSqlFlds As String
        Dim sSqlVals As String = ""
        Dim lVer As String = Application.ProductVersion
        Dim s As String = ""
        Dim vdesc As String = ""
        Dim iPoint As Short = 0
        Dim iPosition As Short = 0
        sSqlFlds = "vERRMESSAGE,vERRDETAIL,vSYSVER,vBUILD,iUSERID,dDATETIME,bRESOLVED"
        Try
            vdesc = System.AppDomain.CurrentDomain.ApplicationIdentity.FullName
        Catch ex1 As Exception

        End Try
        Try
            If vdesc.Contains("Version") Then
                iPoint = InStr(vdesc, "Version", CompareMethod.Text)
                iPoint = iPoint + 8
                For iPosition = iPoint To Len(vdesc)
                    If Mid(vdesc, iPosition, 1) <> "," Then
                        s = s & Mid(vdesc, iPosition, 1)
                    Else
                        Exit For
                    End If
                Next
            End If
        Catch ex1 As Exception
            s = "Unknown"
        End Try
        If Trim(s) = "" Then
            s = "Unknown"
        End If

        msg = "'" & ex.Message & "'" & _
           vbNewLine & vbNewLine & _
           ex.Source & vbNewLine & _
           ex.StackTrace

        Try
            sSqlVals = "'" & CheckString(ex.Message) & "','" & _
           CheckString(ex.Source) & vbNewLine & _
           CheckString(ex.StackTrace) & "','" & _
           lVer & "','" & _
           s & "'," & _
           UserId.ToString & ",'"
            sSqlVals = sSqlVals & Format(Now(), "MM/dd/yyyy HH:mm") & "','False'"
            InsertData("agUNHANDLEDEXCEPTIONS", sSqlFlds, sSqlVals, Me)
        Catch ex1 As Exception

        End Try
        cMsgBoxBig("Ok", "Cancel", msg, "An Error has occurred in Bellerophon. Please Contact Support.")
    End Sub

#End Region

    ''' <summary>
    ''' Process Planning: FormStart runs after the tab has been added and selected, and then the
    ''' screen use is logged.
    ''' </summary>
    Private Sub nbiProcessPlan_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiProcessPlan.LinkClicked
        If CanUserAccessNew(Me, Me.Name, sender.name, UserId.ToString, True, False) Then
            If Not bProcessPlan Then
                Dim newp As New DevExpress.XtraTab.XtraTabPage
                Dim frmpo As New frmManuProcessPlan
                frmpo.TopLevel = False
                frmpo.Dock = DockStyle.Fill
                frmpo.Visible = True
                frmpo.myDad = Me
                frmpo.mymum = Me
                bProcessPlan = True
                newp.Controls.Add(frmpo)
                newp.Text = "Process Planning"
                newp.ImageIndex = 31
                xtcMain.TabPages.Add(newp)
                xtcMain.SelectedTabPage = newp
                frmpo.FormStart()
                frmpo.Tag = LogUserScreen(UserId, nbcMain.ActiveGroup.Caption, newp.Text, Me)
            Else
                SelectNewTabPage(xtcMain, "Process Planning")
            End If
        End If
    End Sub

End Class
