' Sets up the main ribbon window for the licensed configuration. FormLoad picks a module name from
' the HelpDesk and CRM flags in s3GBCode and passes it to lockDown. lockDown loads settings,
' checks the version key and activation, hides navigation groups and writes the window caption.
' The "All" path and the per-module path share these steps in a different order, and both read and
' write values held in s3GBCode. When the trial has run out or the product is not activated,
' navigation is hidden and LoadKeyScreen opens the system keys form in a new tab of xtcMain.
Partial Public Class frmBellerophon
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' sModule picks the path: "All" runs full setup with its own error handling, while "Helpdesk"
    ''' and "CRM" set the navigation group and product name used later. Any other value matches no
    ''' Case but still takes the per-module block, with gName and gNavBar left empty.
    ''' </summary>
    Public Sub lockDown(ByVal sModule As String, ByVal e As EventArgs)
        Dim gName As String = ""
        Dim gNavBar As String = ""
        Dim element As DevExpress.XtraNavBar.NavBarGroup

        Select Case sModule
            Case "All"
                Try
                    ' A failure here is swallowed so the remaining setup still runs.
                    SetupErrorTrapping()
                Catch ex As Exception

                End Try


                checkfordesktop()
                refreshShortcutList()

                Try
                    ' Clears the open navigation group before groups are hidden or disabled below.
                    nbcMain.ActiveGroup = Nothing
                    getColours()
                    s3GBCode.Skin(Me)
                    SetEmailValues()
                    SetCnstValues()
                    ' A True result means the version key is invalid. Every navigation group is
                    ' hidden and the caption says so, and DisableModules and DisableMainButtons
                    ' are skipped.
                    If GetCompSysDetails() Then ' Invalid Version Key
                        For Each element In nbcMain.Groups
                            element.Visible = False
                        Next element

                        ribcMain.ApplicationCaption = "BELLEROPHON - Enterprise Management System v" + Mid(Application.ProductVersion, 1, 8) + " for " + s3GBCode.cnstSysCompName + " (INVALID VERSION KEY)"
                    Else
                        DisableModules()
                        DisableMainButtons()
                        nbHelpDesk.ItemLinks.Item(1).Visible = False
                        ' A cnstSysMaxUsers of -1 is shown as "Unlimited". Any other number is
                        ' shown as the user limit, so 25 gives "(<version> 25)".
                        If s3GBCode.cnstSysMaxUsers = -1 Then ' Unlimited Users
                            ribcMain.ApplicationCaption = "BELLEROPHON - Enterprise Management System v" + Mid(Application.ProductVersion, 1, 8) + " for " + s3GBCode.cnstSysCompName + " (" + s3GBCode.cnstSysVer + " Unlimited)"
                        Else
                            ribcMain.ApplicationCaption = "BELLEROPHON - Enterprise Management System v" + Mid(Application.ProductVersion, 1, 8) + " for " + s3GBCode.cnstSysCompName + " (" + s3GBCode.cnstSysVer + " " + s3GBCode.cnstSysMaxUsers.ToString + ")"
                        End If

                    End If

                    ' Runs the timer handler once straight away, so its work happens at startup
                    ' instead of waiting for the first tick.
                    mTimer_Tick(Me.mTimer, e)
                Catch ex As Exception
                    ' Any failure in the setup above leaves the main buttons disabled. The error
                    ' itself is shown to the user.
                    Try
                        DisableMainButtons()
                    Catch ex2 As Exception

                    End Try
                    s3GBCode.cMsgBoxOK("Ok", "The main window could not be fully set up: " + ex.Message, "Setup Error", False, False)
                End Try

                ' Reads the current user's SHOWHELP flag. OleDb matches the ? placeholder by
                ' position, not by the parameter name. If the query fails, cnstShowHelp keeps its
                ' earlier value, which the check item then mirrors.
                Dim cmd As New OleDb.OleDbCommand
                Dim strSQL As String
                strSQL = "SELECT SHOWHELP FROM S3USER WHERE SYSID  = ?"
                cmd.Connection = myOleConnection
                cmd.CommandText = strSQL
                cmd.Parameters.AddWithValue("SYSID", UserId.ToString)
                Try
                    s3GBCode.cnstShowHelp = s3GBCode.FixNullBool(cmd.ExecuteScalar)
                Catch

                End Try
                Me.BarCheckItem1.Checked = s3GBCode.cnstShowHelp
                Try
                    ' The result of LogUserScreen is stored in Tag. Failures are ignored so that
                    ' logging cannot stop startup.
                    Me.Tag = s3GBCode.LogUserScreen(UserId, "BELLEROPHON", "Welcome Page", Me)
                Catch ex1 As Exception

                End Try
                ' If the product is not activated, all navigation and the application menu are
                ' removed and the key screen opens without its own message.
                If Not s3GBCode.CheckActivated(Me) Then
                    For Each element In nbcMain.Groups
                        element.Visible = False
                    Next element
                    ApplicationMenu1.ClearLinks()
                    desktopMenu.Enabled = False
                    s3GBCode.cMsgBoxOK("Ok", "Your product has not yet been activated. The following screen will allow you to activate your product.", "Activation Required", False, False)
                    LoadKeyScreen(False)

                End If
            Case "Helpdesk"
                gNavBar = "nbHelpDesk"
                gName = "Customer Care & Helpdesk System"

            Case "CRM"
                gNavBar = "nbCRM"
                gName = "Customer Management System"
        End Select
        ' Per-module path for "Helpdesk", "CRM" or any unmatched name. The welcome image is set
        ' only for the two known modules.
        If sModule <> "All" Then
            Try
                SetupErrorTrapping()
            Catch ex As Exception

            End Try
            If sModule = "CRM" Then
                pWelcome.BackgroundImage = picCRM.Image
            End If
            If sModule = "Helpdesk" Then
                pWelcome.BackgroundImage = picHD.Image
            End If

            Dim frm As frmBellerophon = Me
            nbcMain.ActiveGroup = Nothing
            SetCnstValues()

            ' Fills shared defaults. The VAT name falls back to "VAT" when empty, and the rate to
            ' 17.5 when zero. The currency symbol falls back to "£" when no home-currency row
            ' supplies one.
            s3GBCode.cnstCustStatusOK = s3GBCode.GetID("SYSID", "s3CUSTOMERSTATUS", "STATUS='OK'", frm)
            If s3GBCode.cnstVATNAME = "" Then
                s3GBCode.cnstVATNAME = "VAT"
            End If
            If s3GBCode.cnstVATVALUE = 0 Then
                s3GBCode.cnstVATVALUE = 17.5
            End If
            s3GBCode.cnstCurrSymbol = s3GBCode.GetText("sSYMBOL", "agCURRENCIES", "bHOMECURR='True'", frm)
            If s3GBCode.cnstCurrSymbol = "" Then
                s3GBCode.cnstCurrSymbol = "£"

            End If
            ' Only the mail server is read here; SetEmailValues, used by the "All" path, is not
            ' called.
            s3GBCode.cnstMailServer = GetEmailValue(0)

            If GetCompSysDetails() Then
                For Each element In nbcMain.Groups
                    element.Visible = False
                Next element
                ribcMain.ApplicationCaption = "BELLEROPHON - " + gName + " v" + Mid(Application.ProductVersion, 1, 8) + " for " + s3GBCode.cnstSysCompName + " (INVALID VERSION KEY)"
            Else
                ' Trial mode filters the navigation groups by name.
                If s3GBCode.cnstbTrialVer Then
                    For Each element In nbcMain.Groups
                        If (element.Name IsNot "nbUserOpts") And (element.Name IsNot gNavBar) And (element.Name IsNot "nbReports") Then
                            element.Visible = False
                        End If
                    Next element
                    ' When cnstTrialDays is zero or below, the trial has expired: all groups are
                    ' hidden, the menu is cleared and the key screen opens. The caption below is
                    ' still written with the remaining day count.
                    If s3GBCode.cnstTrialDays <= 0 Then
                        For Each element In nbcMain.Groups
                            element.Visible = False
                        Next element
                        ApplicationMenu1.ClearLinks()
                        s3GBCode.cMsgBoxOK("Ok", "Your trial period has expired, please enter valid product keys to continue using this product.", "Trial Expired", False, False)
                        LoadKeyScreen(False)

                    End If

                    ribcMain.ApplicationCaption = "BELLEROPHON - " + gName + " v" + Mid(Application.ProductVersion, 1, 8) + " TRIAL VERSION " + s3GBCode.cnstTrialDays.ToString + " Day(s) Left"
                Else
                    ' Licensed, non-trial path: modules are disabled as configured, then
                    ' activation is checked the same way as in "All".
                    DisableModules()

                    If s3GBCode.cnstSysMaxUsers = -1 Then ' Unlimited Users
                        ribcMain.ApplicationCaption = "BELLEROPHON - " + gName + " v" + Mid(Application.ProductVersion, 1, 8) + " for " + s3GBCode.cnstSysCompName + " (" + s3GBCode.cnstSysVer + " Unlimited)"
                    Else
                        ribcMain.ApplicationCaption = "BELLEROPHON - " + gName + " v" + Mid(Application.ProductVersion, 1, 8) + " for " + s3GBCode.cnstSysCompName + " (" + s3GBCode.cnstSysVer + " " + s3GBCode.cnstSysMaxUsers.ToString + ")"
                    End If

                    If Not s3GBCode.CheckActivated(Me) Then
                        For Each element In nbcMain.Groups
                            element.Visible = False
                        Next element
                        ApplicationMenu1.ClearLinks()
                        s3GBCode.cMsgBoxOK("Ok", "Your product has not yet been activated. The following screen will allow you to activate your product.", "Activation Required", False, False)
                        LoadKeyScreen(False)

                    End If


                End If
                ' These lines run after both the trial and licensed branches. Links are addressed
                ' by their position in each group, so reordering links in the designer changes
                ' which ones these lines affect.
                nbCustomerService.Visible = False
                nbIT.Visible = False
                nbHelpDesk.ItemLinks.Item(1).Visible = s3GBCode.cnstbHelpDeskVer
                nbUserOpts.ItemLinks.Item(2).Visible = s3GBCode.cnstbCRMVer
                nbUserOpts.ItemLinks.Item(4).Visible = False
                nbUserOpts.ItemLinks.Item(5).Visible = False
                bbiSwitchUser.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                nbReports.ItemLinks.Item(0).Visible = False
                pWelcome.ContextMenuStrip.Dispose()

            End If

        End If

    End Sub

    Public Sub FormLoad(ByVal e As System.EventArgs)
        Dim sModule As String = "All"
        ' The HelpDesk flag wins over CRM when both are set. With neither flag set, the full "All"
        ' setup runs.
        If s3GBCode.cnstbHelpDeskVer Then
            sModule = "Helpdesk"
        Else
            If s3GBCode.cnstbCRMVer Then
                sModule = "CRM"
            Else
                sModule = "All"
            End If
        End If
        lockDown(sModule, e)
        ' Hides the IT group again after lockDown, whichever path was taken.
        nbIT.Visible = False

    End Sub
    Private Sub LoadKeyScreen(ByVal bShowMsg As Boolean)
        Dim tp As DevExpress.XtraTab.XtraTabPage
        Dim frm As New frmSystemModules
        ' TopLevel must be False before the form can be added to the tab page's Controls.
        frm.TopLevel = False
        frm.Dock = DockStyle.Fill
        frm.Visible = True
        frm.myDad = Me
        frm.bShowMsg = bShowMsg

        tp = New DevExpress.XtraTab.XtraTabPage
        tp.Controls.Add(frm)
        tp.Text = "System Keys"
        Me.xtcMain.TabPages.Add(tp)
        Me.xtcMain.SelectedTabPage = tp
        ' FormStart is called only after the form is hosted in its tab and that tab is selected.
        frm.FormStart()


    End Sub


End Class
