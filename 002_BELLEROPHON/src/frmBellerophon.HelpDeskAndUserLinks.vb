' Loads system-wide lookup IDs and defaults into the cnst fields, and opens each navigation-bar
' screen as a borderless child form docked inside a new page of xtcMain. Most link handlers follow
' one pattern: they may check access with CanUserAccessNew, then test a per-screen Boolean flag.
' If the flag is False, they build the form, set TopLevel False, dock it, point myDad and myMum
' back at this form, set the flag, add and select the tab, run the form's start method and store
' the LogUserScreen result in its Tag. If the flag is True, SelectNewTabPage finds the existing
' page by its caption, so the caption passed there must match the text given to MyChildTab. The
' three close-tab handlers remove pages from the same xtcMain.
Imports DevExpress.XtraBars
Imports DevExpress.XtraTab
Imports DevExpress.Utils
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Imports System.Data.OleDb

Partial Public Class frmBellerophon
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Each GetID call returns the SYSID of the row matching the given condition. The calls run one
    ''' after another inside a single Try, so one failing lookup skips every assignment after it and
    ''' lands in the Catch, which shuts the application down.
    ''' </summary>
    Private Sub SetCnstValues()
        Try
            ' Order status rows are matched on their sCODE column.
            cnstENQORDER = GetID("SYSID", "s3ORDERSTATUS", "sCODE='ENQ'", Me)
            cnstPREORDER = GetID("SYSID", "s3ORDERSTATUS", "sCODE='PORD'", Me)
            cnstLIVEORDER = GetID("SYSID", "s3ORDERSTATUS", "sCODE='LORD'", Me)
            cnstDEADORDER = GetID("SYSID", "s3ORDERSTATUS", "sCODE='DEAD'", Me)
            cnstHOLDORDER = GetID("SYSID", "s3ORDERSTATUS", "sCODE='HORD'", Me)
            cnstCOMPORDER = GetID("SYSID", "s3ORDERSTATUS", "sCODE='COMP'", Me)
            cnstDELIVERED = GetID("SYSID", "s3ORDERSTATUS", "sCODE='DEL'", Me)
            cnstBLANKETORDER = GetID("SYSID", "s3ORDERSTATUS", "sCODE='BORD'", Me)

            ' Order progress rows are matched on oCODE instead of sCODE.
            cnstENQ = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ENQ'", Me)
            cnstONORDER = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ONORD'", Me)
            cnstAMENDOVER = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='APO'", Me)
            cnstBATCH = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='BATCH'", Me)
            cnstCUT = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='CUT'", Me)
            cnstPICKED = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='PICK'", Me)
            cnstASSEMBLED = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ASMBLY'", Me)
            cnstPACKED = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='PACK'", Me)
            cnstAWAITDEL = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ADEL'", Me)
            cnstPARTDESP = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='PDES'", Me)
            cnstDESPATCHED = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='DESP'", Me)
            cnstINVOICED = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='INV'", Me)
            cnstDELSIGNED = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='DELSIGN'", Me)
            cnstDELNOTSIGNED = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='DELNOTSIGN'", Me)
            cnstCOMPROG = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='COMP'", Me)
            ' for delivery notes
            cnstMISSING = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='MISS'", Me)
            ' for Maint 
            cnstINBAY = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='IBAY'", Me)

            ' for New customer
            cnstNORMAL = GetID("SYSID", "s3ORDERTYPELEVEL3", "lDESC='NORMAL'", Me)
            ' for Service screen
            cnstSERVICE = GetID("SYSID", "s3ORDERTYPELEVEL3", "lDESC='SERVICE'", Me)
            ' Order type level 3 rows are matched on their description text (lDESC), not a code,
            ' so changing that description stops these lookups from matching.
            cnstINTERNAL = GetID("SYSID", "s3ORDERTYPELEVEL3", "lDESC='INTERNAL'", Me)
            ' for costcentres default
            cnstDefCostCentre = GetID("SYSID", "s3COSTCENTRES", "bDEFAULT='True'", Me)
            ' Customer status is matched on its STATUS text.
            cnstCustStatusOK = GetID("SYSID", "s3CUSTOMERSTATUS", "STATUS='OK'", Me)
            ' for new customer default customer
            cnstDefCustCode = GetText("sVAL", "s3ZCONST", "NAME='DEFCUSTCODE'", Me)
            ' An empty result counts as "not configured", and the name falls back to "VAT".
            cnstVATNAME = GetText("sVAL", "s3ZCONST", "NAME='SYSVATNAME'", Me)
            If cnstVATNAME = "" Then cnstVATNAME = "VAT"
            ' A stored default rate of 0 cannot be told apart from a missing row. Either way the
            ' value becomes 17.5.
            cnstVATVALUE = GetDouble("eVALUE", "s3EXTERNAL", "eDEFRATE='True'", Me)
            If cnstVATVALUE = 0 Then cnstVATVALUE = 17.5
            ' Uses the symbol of the currency flagged as home currency. An empty result falls back
            ' to "£".
            cnstCurrSymbol = GetText("sSYMBOL", "agCURRENCIES", "bHOMECURR='True'", Me)
            If cnstCurrSymbol = "" Then cnstCurrSymbol = "£"

        Catch ex As Exception
            ' This handler runs for an exception from any lookup above. bConfirmExit is cleared
            ' before Application.Exit is called.
            cMsgBoxOK("Ok", "Not all System Default Values have been Loaded. This is a Critical Error and will affect the functionality of the System. Contact Support Immediately.", "Critical Error", False, False)
            bConfirmExit = False
            Application.Exit()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the Help Desk tab only once. It first makes sure at least one help desk user row
    ''' exists, then checks that the user is enabled on the new form before the tab is added.
    ''' </summary>
    Private Sub nbiHelpDesk_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiHelpDesk.LinkClicked
        ' sender.name is resolved late-bound, so the access check uses the clicked link's name.
        If CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) = False Then Exit Sub

        If bHelpDeskMain = False Then
            ' Check for existence of user 
            Dim bHelpDeskExists As Boolean
            ' The check counts every row in agHELPDESKUSERS, not just the current user's. So the
            ' current user's row is only created while the table is empty.
            bHelpDeskExists = IsThereAHelpDeskUser()
            ' If not, create a new user
            If bHelpDeskExists = False Then
                CreateHelpDeskUser()
            End If
            Dim MyChildTab As New XtraTabPage()
            Dim frmComp = New frmCustServ
            ' Tell the entrant form it's MDI parent
            frmComp.myDad = Me
            frmComp.myMum = Me
            frmComp.TopLevel = False
            frmComp.Dock = DockStyle.Fill
            frmComp.Visible = True
            ' bUserEnabled is read right after the form is constructed. If access is refused, the
            ' form and tab are disposed before bHelpDeskMain is set, so a later click tries again.
            If frmComp.bUserEnabled = False Then
                cMsgBoxOK("OK", "User is not setup to access the helpdesk.", "Helpdesk Access Not Setup", True, True)
                frmComp.Dispose()
                MyChildTab.Dispose()
                Exit Sub
            End If

            bHelpDeskMain = True
            ' set year parameters
            Dim startyear As Integer
            startyear = 2000
            frmComp.repFordtYearFrom.Items.Clear()
            frmComp.repFordtYearTo.Items.Clear()

            ' Both year editors are made the same width.
            frmComp.dtYearTo.Width = frmComp.dtYearFrom.Width

            startyear = 2000
            ' Fills both year lists with 2000 to 2030 inclusive, which is 31 entries each.
            Do While startyear <= 2030
                frmComp.repFordtYearFrom.Items.Add(startyear)
                frmComp.repFordtYearTo.Items.Add(startyear)
                startyear = startyear + 1
            Loop
            frmComp.BarStaticItem3.Caption = ""
            ' set dates init ; from now -6 months
            Dim dtFrom As Date
            ' The From month and year start six months back. For example, when run in March, From
            ' becomes Sep of the previous year and To becomes Mar of the current year.
            dtFrom = Date.Now.AddMonths(-6)
            frmComp.dtFromMonth.EditValue = dtFrom.ToString("MMM")
            frmComp.dtYearFrom.EditValue = dtFrom.Year
            ' Date.Year gives a four-digit number here, so this zero padding only changes
            ' single-digit values.
            If frmComp.dtYearFrom.EditValue.ToString.Length = 1 Then
                frmComp.dtYearFrom.EditValue = "0" & frmComp.dtYearFrom.EditValue.ToString
            End If

            frmComp.dtToMonth.EditValue = Date.Now.ToString("MMM")
            frmComp.dtYearTo.EditValue = Date.Now.Year
            If frmComp.dtYearTo.EditValue.ToString.Length = 1 Then
                frmComp.dtYearTo.EditValue = "0" & frmComp.dtYearTo.EditValue.ToString
            End If

            ' The date editors get the same six-month window as full dates.
            frmComp.dateFromNotNull.EditValue = Date.Now.AddMonths(-6)
            frmComp.dateToNotNull.EditValue = Date.Now
            MyChildTab.Controls.Add(frmComp)
            MyChildTab.Text = "Help Desk"
            MyChildTab.ImageIndex = 22
            xtcMain.TabPages.Add(MyChildTab)
            xtcMain.SelectedTabPage = MyChildTab
            ' The tab record is logged under the caption of the active navigation group.
            frmComp.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, MyChildTab.Text, Me)
        Else
            SelectNewTabPage(Me.xtcMain, "Help Desk")
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the COUNT over agHELPDESKUSERS is nonzero. FixNullInt turns the scalar
    ''' into an integer for the comparison. The command runs on myOleConnection, which has to be
    ''' open for ExecuteScalar to succeed.
    ''' </summary>
    Private Function IsThereAHelpDeskUser() As Boolean
        IsThereAHelpDeskUser = False
        Dim sSQLCmd As String
        Dim myCommand As New OleDbCommand
        sSQLCmd = ""
        sSQLCmd = "SELECT COUNT (SYSHELPDESKUSERS) FROM agHELPDESKUSERS"

        myCommand.CommandText = sSQLCmd
        myCommand.Connection = Me.myOleConnection
        If FixNullInt(myCommand.ExecuteScalar) <> 0 Then
            IsThereAHelpDeskUser = True
        End If
    End Function
    ''' <summary>
    ''' Inserts a help desk user row for the logged-in user. The key comes from GetNewSeed, and the
    ''' name and staff details are read from s3STAFF by USERID.
    ''' </summary>
    Private Sub CreateHelpDeskUser()
        Dim myCommand As New OleDbCommand
        Dim sSQLCmd As String
        Dim nSeed As Long
        Dim sForename As String
        Dim sSurname As String
        Dim nStaffId As Long
        Dim sStaffId As String
        sSQLCmd = ""
        nSeed = GetNewSeed(Me)
        sForename = GetText("FORENAME", "s3STAFF", "USERID=" & Me.UserId.ToString, Me)
        sSurname = GetText("SURNAME", "s3STAFF", "USERID=" & Me.UserId.ToString, Me)
        nStaffId = GetID("SYSID", "s3STAFF", "USERID=" & Me.UserId.ToString, Me)
        sStaffId = GetText("STAFFID", "s3STAFF", "USERID=" & Me.UserId.ToString, Me)
        ' OleDb binds "?" placeholders by position, not by name. The AddWithValue calls below must
        ' stay in the same order as the column list: seed, forename, surname, department, user,
        ' staff id, staff SYSID. bCHGESTCOMPDATES is always written as the literal 'False'.
        sSQLCmd = "INSERT INTO agHELPDESKUSERS " & _
        "(SYSHELPDESKUSERS, sFORENAME, sSURNAME, iDEPTID, iUSERID, sSTAFFID,iSTAFFSYSID,bCHGESTCOMPDATES) VALUES (" & _
            "?,?,?,?,?,?,?,'False')"
        myCommand.CommandText = sSQLCmd
        myCommand.Parameters.AddWithValue("?", nSeed)
        ' Nothing returned for the forename, surname or staff id is replaced with an empty string,
        ' so each placeholder gets a value.
        myCommand.Parameters.AddWithValue("?", If(sForename, ""))
        myCommand.Parameters.AddWithValue("?", If(sSurname, ""))
        myCommand.Parameters.AddWithValue("?", Me.UserDeptID)
        myCommand.Parameters.AddWithValue("?", Me.UserId)
        myCommand.Parameters.AddWithValue("?", If(sStaffId, ""))
        myCommand.Parameters.AddWithValue("?", nStaffId)
        myCommand.Connection = Me.myOleConnection
        Try
            ' Any error from the insert is swallowed. If it fails, the table may stay empty and
            ' the next Help Desk click tries the insert again.
            myCommand.ExecuteScalar()
        Catch objException As Exception
        End Try

    End Sub
  
    Private Sub bbiCloseAllTab_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCloseAllTab.ItemClick
        ' DisposeTabs receives an empty string here. The "close all but current" button passes the
        ' selected tab's text instead, and that argument is the only difference between the two
        ' calls.
        DisposeTabs("")
    End Sub

    Private Sub bbiCloseAllButCurTab_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCloseAllButCurTab.ItemClick
        DisposeTabs(xtcMain.SelectedTabPage.Text)
    End Sub

    Private Sub bbiCloseCurTab_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCloseCurTab.ItemClick
        ' Index 0 (the first page) is never closed by this button. Neither is anything when no
        ' page is selected (index -1).
        If xtcMain.SelectedTabPageIndex < 1 Then Exit Sub
        Dim i16 As Int16
        i16 = xtcMain.SelectedTabPageIndex
        ' The index is saved before the page is disposed so the previous page can be selected
        ' afterwards. For example, closing index 3 selects index 2. Any error from that selection
        ' is ignored.
        xtcMain.SelectedTabPage.Dispose()
        Try
            xtcMain.SelectedTabPageIndex = i16 - 1
        Catch ex As Exception

        End Try

    End Sub
   
   
    ''' <summary>
    ''' Opens the CRM Customers tab once. frmInit runs only after the form has been placed in the
    ''' tab and the tab has been selected.
    ''' </summary>
    Private Sub nbiCRM_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiCRM.LinkClicked
        If CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) = False Then Exit Sub

        If bCRMTaskAdmin = False Then
            Dim MyChildTab As New XtraTabPage()
            Dim frmPort = New frmCRM
            ' Tell the entrant form it's MDI parent
            frmPort.TopLevel = False
            frmPort.Dock = DockStyle.Fill
            frmPort.Visible = True
            frmPort.myDad = Me
            frmPort.myMum = Me
            bCRMTaskAdmin = True
            MyChildTab.Controls.Add(frmPort)
            MyChildTab.Text = "CRM Customers"
            MyChildTab.ImageIndex = 23

            xtcMain.TabPages.Add(MyChildTab)
            xtcMain.SelectedTabPage = MyChildTab
            frmPort.frmInit()
            frmPort.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, MyChildTab.Text, Me)
        Else
            SelectNewTabPage(Me.xtcMain, "CRM Customers")
        End If
    End Sub
    
   
    Private Sub ribcMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ribcMain.Click

    End Sub

   
    
    ''' <summary>
    ''' Opens the HR tab once, behind the same access check as Help Desk and CRM. The form needs no
    ''' separate start call here.
    ''' </summary>
    Private Sub nbiHR_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiHR.LinkClicked
        If CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) = False Then Exit Sub

        If bHR = False Then
            Dim MyChildTab As New XtraTabPage()
            Dim frmPort = New frmHRMain
            ' Tell the entrant form it's MDI parent
            frmPort.TopLevel = False
            frmPort.Dock = DockStyle.Fill
            frmPort.Visible = True
            frmPort.myDad = Me
            frmPort.myMum = Me
            bHR = True
            MyChildTab.Controls.Add(frmPort)
            MyChildTab.Text = "HR"
            MyChildTab.ImageIndex = 30

            xtcMain.TabPages.Add(MyChildTab)
            xtcMain.SelectedTabPage = MyChildTab
            frmPort.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, MyChildTab.Text, Me)
        Else
            SelectNewTabPage(Me.xtcMain, "HR")
        End If
    End Sub

    Private Sub nbcMain_NavPaneStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nbcMain.NavPaneStateChanged
        If nbcMain.OptionsNavPane.NavPaneState = NavPaneState.Collapsed Then
    
        End If

    End Sub


    ''' <summary>
    ''' Walks the control tree depth-first through the late-bound controls collection, recursing
    ''' into any control that has children before checking its type.
    ''' </summary>
    Private Sub RefreshListViews(ByVal myObj As Object)
        Dim objControl As Control
        Dim objList As System.Windows.Forms.ListView
        For Each objControl In myObj.controls

            If objControl.HasChildren = True Then
                RefreshListViews(objControl)
            End If

            If TypeOf objControl Is System.Windows.Forms.ListView Then
                objList = objControl
               
            End If
        Next

    End Sub
   
   
    ''' <summary>
    ''' Opens My Customisation once. Unlike Help Desk, CRM and HR, there is no CanUserAccessNew
    ''' check before opening.
    ''' </summary>
    Private Sub nbiMyCust_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiMyCust.LinkClicked
        If bMyCust = False Then
            Dim MyChildTab As New XtraTabPage()
            Dim frmPort = New frmCustom
            ' Tell the entrant form it's MDI parent
            frmPort.TopLevel = False
            frmPort.Dock = DockStyle.Fill
            frmPort.Visible = True
            frmPort.myDad = Me
            frmPort.mymum = Me
            bMyCust = True
            MyChildTab.Controls.Add(frmPort)
            MyChildTab.Text = "My Customisation"
            MyChildTab.ImageIndex = 25
            xtcMain.TabPages.Add(MyChildTab)
            xtcMain.SelectedTabPage = MyChildTab
            ' FormLoad is called after the form is in the selected tab, not through the usual Load
            ' event.
            frmPort.FormLoad()
            frmPort.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, MyChildTab.Text, Me)
        Else
            SelectNewTabPage(Me.xtcMain, "My Customisation")
        End If
    End Sub

    ''' <summary>
    ''' Opens My System Alerts once, guarded by bSysAlerts, and runs FormLoad after the tab is
    ''' shown.
    ''' </summary>
    Private Sub nbiMySysAlerts_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiMySysAlerts.LinkClicked
        If bSysAlerts = False Then
            Dim MyChildTab As New XtraTabPage()
            Dim frmPort = New frmSysAlerts
            ' Tell the entrant form it's MDI parent
            frmPort.TopLevel = False
            frmPort.Dock = DockStyle.Fill
            frmPort.Visible = True
            frmPort.myDad = Me
            frmPort.mymum = Me
            bSysAlerts = True
            MyChildTab.Controls.Add(frmPort)
            MyChildTab.Text = "My System Alerts"
            MyChildTab.ImageIndex = 28

            xtcMain.TabPages.Add(MyChildTab)

            xtcMain.SelectedTabPage = MyChildTab
            frmPort.FormLoad()
            frmPort.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, MyChildTab.Text, Me)
        Else
            SelectNewTabPage(Me.xtcMain, "My System Alerts")
        End If
    End Sub
    ''' <summary>
    ''' Opens My CRM Alerts once, guarded by bMyCRMAlerts, with the same FormLoad call after the tab
    ''' is selected.
    ''' </summary>
    Private Sub nbiMyCRMAlerts_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiMyCRMAlerts.LinkClicked
        If bMyCRMAlerts = False Then
            Dim MyChildTab As New XtraTabPage()
            Dim frmPort = New frmCRMAlerts
            ' Tell the entrant form it's MDI parent
            frmPort.TopLevel = False
            frmPort.Dock = DockStyle.Fill
            frmPort.Visible = True
            frmPort.myDad = Me
            frmPort.mymum = Me
            bMyCRMAlerts = True
            MyChildTab.Controls.Add(frmPort)
            MyChildTab.Text = "My CRM Alerts"
            MyChildTab.ImageIndex = 27

            xtcMain.TabPages.Add(MyChildTab)
            xtcMain.SelectedTabPage = MyChildTab
            frmPort.FormLoad()
            frmPort.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, MyChildTab.Text, Me)

        Else
            SelectNewTabPage(Me.xtcMain, "My CRM Alerts")
        End If
    End Sub
    ''' <summary>
    ''' Opens My User Interaction once. This form is started through frmStart, and TopLevel is not
    ''' set in this handler.
    ''' </summary>
    Private Sub nbiMyUserInt_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiMyUserInt.LinkClicked
        If bMyUserInt = False Then
            Dim MyChildTab As New XtraTabPage()
            Dim frmPort = New frmUserInteraction
            ' Tell the entrant form it's MDI parent
            frmPort.Dock = DockStyle.Fill
            frmPort.Visible = True
            frmPort.myDad = Me
            frmPort.myMum = Me
            bMyUserInt = True
            MyChildTab.Controls.Add(frmPort)
            MyChildTab.Text = "My User Interaction"
            MyChildTab.ImageIndex = 26

            xtcMain.TabPages.Add(MyChildTab)
            xtcMain.SelectedTabPage = MyChildTab
            frmPort.frmStart()
            frmPort.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, MyChildTab.Text, Me)
        Else
            SelectNewTabPage(Me.xtcMain, "My User Interaction")
        End If
    End Sub


    Private Sub nbiMyInternet_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiMyInternet.LinkClicked
        ' Delegates straight to ThreadLaunchBrowser on the same call.
        ThreadLaunchBrowser()
    End Sub
    
    ''' <summary>
    ''' Builds the browser tab synchronously on the calling thread. It checks bMyWeb and otherwise
    ''' selects the existing "My Internet" page.
    ''' </summary>
    Private Sub ThreadLaunchBrowser()
        If bMyWeb = False Then
            Dim MyChildTab As New XtraTabPage()
            Dim frmPort = New frmWeb
            frmPort.TopLevel = False
            frmPort.Dock = DockStyle.Fill
            frmPort.Visible = True
            frmPort.WebBrowser1.AllowNavigation = True
            ' The browser is sent to its home page before the form is placed in a tab.
            frmPort.WebBrowser1.GoHome()
            frmPort.myDad = Me
            frmPort.mymum = Me
            ' MainForm is set in addition to myDad and myMum. No image index or LogUserScreen
            ' entry is recorded for this tab.
            frmPort.MainForm = Me
            MyChildTab.Controls.Add(frmPort)
            MyChildTab.Text = "My Internet"
            xtcMain.TabPages.Add(MyChildTab)
            xtcMain.SelectedTabPage = MyChildTab
        Else
            SelectNewTabPage(Me.xtcMain, "My Internet")
        End If
    End Sub
    
    ''' <summary>
    ''' Opens Help Me once, guarded by bHelpMe, calling FormStart after the tab is selected.
    ''' </summary>
    Private Sub nbiHelpMe_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiHelpMe.LinkClicked
        If bHelpMe = False Then
            Dim MyChildTab As New XtraTabPage()
            Dim frmPort = New frmHelpMe
            ' Tell the entrant form it's MDI parent
            frmPort.TopLevel = False
            frmPort.Dock = DockStyle.Fill
            frmPort.Visible = True
            frmPort.myDad = Me
            frmPort.mymum = Me
            bHelpMe = True
            MyChildTab.Controls.Add(frmPort)
            MyChildTab.Text = "Help Me"
            MyChildTab.ImageIndex = 24

            xtcMain.TabPages.Add(MyChildTab)
            xtcMain.SelectedTabPage = MyChildTab
            frmPort.FormStart()
            frmPort.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, MyChildTab.Text, Me)
        Else
            SelectNewTabPage(Me.xtcMain, "Help Me")
        End If
    End Sub
    
    ''' <summary>
    ''' Opens My Shortcuts once, guarded by bMyShorts. FormStart runs after the page is selected,
    ''' and the log result goes into the form's Tag.
    ''' </summary>
    Private Sub nbiMyShortcuts_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiMyShortcuts.LinkClicked
        If bMyShorts = False Then
            Dim MyChildTab As New XtraTabPage()
            Dim frmPort = New frmShortcutPage
            ' Tell the entrant form it's MDI parent
            frmPort.TopLevel = False
            frmPort.Dock = DockStyle.Fill
            frmPort.Visible = True
            frmPort.myDad = Me
            frmPort.myMum = Me
            bMyShorts = True
            MyChildTab.Controls.Add(frmPort)
            MyChildTab.Text = "My Shortcuts"
            MyChildTab.ImageIndex = 29

            xtcMain.TabPages.Add(MyChildTab)

            xtcMain.SelectedTabPage = MyChildTab
            frmPort.FormStart()
            frmPort.Tag = LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, MyChildTab.Text, Me)
        Else
            SelectNewTabPage(Me.xtcMain, "My Shortcuts")
        End If
    End Sub
End Class
