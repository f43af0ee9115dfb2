' Hosts module screens inside the main tab control and decides which navigation groups a user can
' see. Each link handler checks access through s3GBCode.CanUserAccessNew, embeds a new child form
' in an XtraTabPage once, and sets a Boolean flag so later clicks only reselect that page by its
' caption. DisableMainButtons sets group visibility from per-user access, while DisableModules
' reads fourteen coded rows from agSERIALS, compares each DecryptSys result with an expected
' module name, and hides groups or clears global feature flags through DisableMod and
' DisableInternalVals. Double-clicking the tab strip closes the current tab or, on the first tab,
' shows server, database, version and region details.
Imports System.Data.OleDb
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports System.Convert
Imports DevExpress.XtraBars.Ribbon
Imports System.Drawing
Imports DevExpress.XtraTab
Imports System.Threading
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraCharts
Imports DevExpress.XtraReports
Imports System.Data.SqlDbType
Imports DevExpress.XtraPrinting

Partial Public Class frmBellerophon
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "Declarations"
    ''' <summary>
    ''' DisableModules reads agSERIALS over myConnection; the tab-strip info box queries
    ''' myOleConnection, which must already be open or the language part shows as Unknown.
    ''' </summary>
    Public WithEvents myConnection As New ADODB.Connection
    Public WithEvents myOleConnection As New OleDbConnection
    Public WithEvents myOleConnection1 As New OleDbConnection
    Dim Messcount As Long = 1
    Dim bConfirmExit As Boolean = True
    Dim myClick As Integer = 0
    Dim myFontSize As Integer = 1
    Dim myTimeOut As Integer = 1
    Dim iTotMsgCnt As Integer = 0
#Region "User Permission"
    ''' <summary>
    ''' The link handlers below set bQualityControl, bSalesMenu, bRouteNew and bRoutetypes to True
    ''' when they open their tab, so a second click selects the existing page instead of creating a
    ''' duplicate.
    ''' </summary>
    Public bSalesMenu As Boolean = False
    Public bPurchMenu As Boolean = False
    Public bSystemMenu As Boolean = False
    Public bUserMenu As Boolean = False
    Dim bmySec As Boolean = False
    Public bInv As Boolean = False
    Public bCredit As Boolean = False
    Public bProdPlan As Boolean = False
    Public bCutLists As Boolean = False
    Public bmysawqueue As Boolean = False
    Public bOrders As Boolean = False
    Public bMiss As Boolean = False
    Public bFactOrders As Boolean = False
    Public bFactOrdersSF As Boolean = False
    Public bLabels As Boolean = False
    Public bBatchSched As Boolean = False
    Public bMulVan As Boolean = False
    Public bmyBatches As Boolean = False
    Public bmyWTops As Boolean = False
    Public bmyCap As Boolean = False
    Public bmyWtops1 As Boolean = False
    Public bmyStockRecords As Boolean = False
    Public bmytake As Boolean = False
    Public bmyorders As Boolean = False
    Public bmylocations As Boolean = False
    Public bSuppliers As Boolean = False
    Public bRanges As Boolean = False
    Public bColours As Boolean = False
    Dim bMRP As Boolean = False
    Public bmyroutes As Boolean = False
    Public bmyImp As Boolean = False
    Public bExp As Boolean = False
    Public bImp As Boolean = False
    Public bManage As Boolean = False
    Public bSched As Boolean = False
    Public bAssignOrd As Boolean = False
    Public blGoodsIn As Boolean = False
    Public bFOCOLL As Boolean = False
    Public bFOCOLL1 As Boolean = False
    Public bDispNote As Boolean = False
    Public bSalesAna As Boolean = False
    Dim bGeograph As Boolean = False
    Public bPerfTarg As Boolean = False
    Public bAnaRel As Boolean = False
    Public bHelpDesk As Boolean = False
    Public bITMaint As Boolean = False
    Public bITSched As Boolean = False
    Public bITmanage As Boolean = False
    Public bCustServLog As Boolean = False
    Public bCustServMaint As Boolean = False
    Public bCustServSched As Boolean = False
    Public bCustServManage As Boolean = False
    Public bDelNotes As Boolean = False
    Public bExpectedDels As Boolean = False
    Public bShowReps As Boolean = False
    Public bMyInteract As Boolean = False
    Dim bMyAlerts As Boolean = False
    Public bHelpDeskMain As Boolean = False
    Public bIntakeAna As Boolean = False
    Public bCRMTaskAdmin As Boolean = False
    Public bHR As Boolean = False
    Public bSysAlerts As Boolean = False
    Public bMyCust As Boolean = False
    Public bMyCRMAlerts As Boolean = False
    Public bCRMCampaigns As Boolean = False
    Public bMyUserInt As Boolean = False
    Dim bMyWeb As Boolean = False
    Public bHelpMe As Boolean = False
    Public bMyShorts As Boolean = False
    Public bShowShortcuts As Boolean = False
    Public bMyMachines As Boolean = False
    Public bMyMachManagement As Boolean = False
    Public bMyMachineProclist As Boolean = False
    Public bRepTool As Boolean = False
    Public bStockTypes As Boolean = False
    Public bStockTrans As Boolean = False
    Dim bHelpTime As Boolean = False
    Public bRouteNew As Boolean = False
    Public bRoutetypes As Boolean = False
    Public bDispTypes As Boolean = False
    Friend bCustomerNew As Boolean = False
    Public bQualityControl As Boolean = False
    Public bStockBookInOut As Boolean = False
    Public bStockCustTypeBlock As Boolean = False
    ''' <summary>
    ''' When True, double-clicking the tab strip first asks about unsaved stock changes and can
    ''' cancel the close.
    ''' </summary>
    Public bStockUpdateMade As Boolean = False
    Public bStockTexture As Boolean = False

    Public bPOInv As Boolean = False

    Public bProcessPlan As Boolean = False
#End Region
#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens Quality Control as an embedded tab only if CanUserAccessNew grants the clicked link,
    ''' identified by the sender's Name.
    ''' </summary>
    Private Sub nbiQualityControl_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiQualityControl.LinkClicked
        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) = True Then
            If bQualityControl = False Then
                Dim myPage As New XtraTabPage
                Dim aform As New frmQualityControl

                ' A form must have TopLevel False before WinForms lets it be added as a child
                ' control of the tab page.
                aform.TopLevel = False
                aform.Dock = DockStyle.Fill
                aform.Visible = True
                aform.myDad = Me
                aform.myMum = Me

                ' The flag is set before the page is added, so every later click goes to the Else
                ' branch.
                bQualityControl = True
                myPage.Controls.Add(aform)
                myPage.Text = "Quality Control"
                myPage.ImageIndex = 8
                ' formstart runs while the page is not yet part of xtcMain, so it cannot rely on
                ' the tab being selected.
                aform.formstart()
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage
            Else
                ' The caption passed here must match myPage.Text exactly, or the existing page is
                ' not found.
                s3GBCode.SelectNewTabPage(xtcMain, "Quality Control")
            End If
        End If
    End Sub
#Region "Sales Menu"
    ''' <summary>
    ''' Same pattern as Quality Control, but this form also receives MainForm and is shown without a
    ''' formstart call.
    ''' </summary>
    Private Sub nbiSalesOrders_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiSalesOrders.LinkClicked
        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) = True Then
            If bSalesMenu = False Then
                Dim myPage As New XtraTabPage
                Dim aform As New frmSalesOrds
                aform.TopLevel = False
                aform.Dock = DockStyle.Fill
                aform.Visible = True
                aform.myDad = Me
                aform.myMum = Me
                aform.MainForm = Me
                bSalesMenu = True
                myPage.Controls.Add(aform)
                myPage.Text = "Sales Orders"
                myPage.ImageIndex = 3
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage
            Else
                s3GBCode.SelectNewTabPage(xtcMain, "Sales Orders")
            End If
        End If
    End Sub
#End Region

#Region "Routes New"
    Private Sub nbiroutesnew_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiroutesnew.LinkClicked
        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) = True Then
            If bRouteNew = False Then
                Dim myPage As New XtraTabPage
                Dim aForm As New frmRoutes
                aForm.TopLevel = False
                aForm.Dock = DockStyle.Fill
                aForm.Visible = True
                aForm.mydad = Me
                aForm.mymum = Me

                bRouteNew = True
                myPage.Controls.Add(aForm)
                myPage.Text = "Routes New"
                myPage.ImageIndex = 3
                aForm.formstart()
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage
                ' The value returned by LogUserScreen, built from the user, the active navigation
                ' group caption and the tab text, is kept in the form's Tag.
                aForm.Tag = s3GBCode.LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myPage.Text, Me)
            Else
                s3GBCode.SelectNewTabPage(xtcMain, "Routes New")
            End If
        End If
    End Sub
#End Region

#Region "RouteTypes"
    Private Sub nbirouteTypes_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles nbiroutetypes.LinkClicked
        If s3GBCode.CanUserAccessNew(Me, Me.Name, sender.name, Me.UserId.ToString, True, False) = True Then
            If bRoutetypes = False Then
                Dim myPage As New XtraTabPage
                Dim aForm As New frmRouteMaintenance
                aForm.TopLevel = False
                aForm.Dock = DockStyle.Fill
                aForm.Visible = True
                aForm.mydad = Me
                aForm.mymum = Me

                bRoutetypes = True
                myPage.Controls.Add(aForm)
                myPage.Text = "Routes Maintenance"
                myPage.ImageIndex = 3
                aForm.formstart()
                xtcMain.TabPages.Add(myPage)
                xtcMain.SelectedTabPage = myPage
                aForm.Tag = s3GBCode.LogUserScreen(Me.UserId, Me.nbcMain.ActiveGroup.Caption, myPage.Text, Me)
            Else
                ' Selects by the page text "Routes Maintenance", not by the flag's name.
                s3GBCode.SelectNewTabPage(xtcMain, "Routes Maintenance")
            End If
        End If
    End Sub
#End Region

#Region "Go to Home|Close Tab"
    Private Sub xtcMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xtcMain.Click
    End Sub

    ''' <summary>
    ''' Double-click either closes the selected tab or, when the first tab is selected, shows system
    ''' information.
    ''' </summary>
    Private Sub xtcMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles xtcMain.DoubleClick
        Dim bmyOK As Boolean = True
        If bStockUpdateMade = True Then

            ' A result of 1 cancels the close, so the user must save through the stock screen
            ' first; any other result lets the close go ahead.
            If cMsgBox("Update", "Exit", "Do you wish to save your changes before exiting?", "Update Made", False, False) = 1 Then
                cMsgBoxOK("OK", "Please click the update button on the stock screen and try closing the screen again.", "Save Stock Changes", False, True)
                bmyOK = False
            End If
        End If

        If bmyOK = True Then

            ' Index 0 is never disposed here; only tabs from index 1 upward can be closed.
            If xtcMain.SelectedTabPageIndex >= 1 Then
                Dim tab As Short = CShort(xtcMain.SelectedTabPageIndex)
                DirectCast(xtcMain.SelectedTabPage, XtraTabPage).Dispose()

                Try
                    ' Closing tab 3 selects tab 2; closing tab 1 selects tab 0. Any failure to
                    ' reselect is ignored.
                    xtcMain.SelectedTabPageIndex = tab - 1   'Re-locate the tab index to before the deleted one
                Catch ex As Exception

                End Try
            Else
                Dim myver As String = ""
                Dim mybrowser As String = ""
                Dim myStr As Short = 0
                Dim ii As Short = 0
                Try
                    ' Reading the application identity can fail when it is unavailable; the catch
                    ' then records Unknown.
                    myver = System.AppDomain.CurrentDomain.ApplicationIdentity.FullName

                Catch ex As Exception
                    myver = "Unknown"
                End Try
                Try
                    If myver.Contains("Version") Then
                        myStr = InStr(myver, "Version", CompareMethod.Text)
                        myStr = myStr + 8
                        For ii = myStr To Len(myver)
                            If Not Mid(myver, ii, 1) = "," Then
                                mybrowser = mybrowser + Mid(myver, ii, 1)
                            Else
                                Exit For
                            End If
                        Next ii
                    End If
                Catch ex As Exception
                    mybrowser = "Unknown"
                End Try

                ' An empty result, for example when "Version" is absent, is shown as Unknown.
                If Trim(mybrowser) = "" Then
                    mybrowser = "Unknown"
                End If

                Dim myregion As String = ""
                Dim mylanguage As String = ""
                Try
                    myregion = System.Threading.Thread.CurrentThread.CurrentCulture.EnglishName
                Catch ex As Exception
                    myregion = "Unknown"
                End Try

                Try
                    ' @@language returns the SQL Server session language; any error, including a
                    ' closed connection, leaves Unknown.
                    Dim oComm4 As New OleDb.OleDbCommand("SELECT @@language ", myOleConnection)
                    mylanguage = CStr(oComm4.ExecuteScalar)
                Catch ex As Exception
                    mylanguage = "Unknown"
                End Try
                Try
                    ' Combines server and database constants, the product version, the parsed
                    ' identity version and the current culture into one message.
                    cMsgBoxOK("Ok", "Server Name: " & cnstSERVERNAME & " (" & mylanguage & ")" & vbCrLf & "DB Name: " & cnstDBNAME & vbCrLf & "System Version: " & Application.ProductVersion & " (" & mybrowser & ")" & vbCrLf & "Region: " & myregion, "System Info", False, False)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was a problem retrieving the system information.", "Information", False, False)
                End Try

            End If
        End If


    End Sub
#End Region

    Private Sub frmBellerophon_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Shows or hides every navigation group except nbUserOpts according to CanUserAccessNew,
    ''' checked by group Name for the current UserId.
    ''' </summary>
    Private Sub DisableMainButtons()
        Dim aform As frmBellerophon = Me
        For Each mings As NavBarGroup In nbcMain.Groups
            ' nbUserOpts is skipped, so its visibility is never changed here.
            If mings Is nbUserOpts Then

            Else
                If s3GBCode.CanUserAccessNew(aform, Me.Name, mings.Name, aform.UserId.ToString, False, False) = False Then
                    mings.Visible = False
                Else
                    mings.Visible = True
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Hides navigation groups for modules whose agSERIALS entry does not decrypt to the expected
    ''' name, and clears matching global flags for entries marked with "*".
    ''' </summary>
    Private Sub DisableModules()
        Dim myMod As New NavBarGroup
        Dim aform As frmBellerophon = Me
        Dim myAcc() As String
        Dim myName() As String
        Dim myCnt As Integer = 1
        Dim myPtr As Integer = 0
        Dim mySerial As String = ""
        Dim myFromSerial As String = ""
        Dim myString As String = ""
        Dim myGroup As NavBarGroup
        Dim myRs As New ADODB.Recordset
        ' Only indexes 1 to 14 are used; myAcc holds the expected decrypted text and myName the
        ' group name or "*" flag name for the same code.
        ReDim myAcc(14)
        ReDim myName(14)
        myAcc(1) = "Manufacturing"
        myAcc(2) = "Analysis"
        myAcc(3) = "CustomerManagement"
        myAcc(4) = "Dispatch"
        myAcc(5) = "Finance"
        myAcc(6) = "StockMRP"
        myAcc(7) = "CustomerServices"
        myAcc(8) = "HRTraining"
        myAcc(9) = "InternetOrdering"
        myAcc(10) = "GoodsIn"
        myAcc(11) = "MobileWorker"
        myAcc(12) = "Reporting"
        myAcc(13) = "AccountsIntegration"
        myAcc(14) = "MultiCurrency"
        myName(1) = "nbManufacturing"
        myName(2) = "nbAnalysis"
        myName(3) = "nbCRM"
        myName(4) = "nbDispatch"
        myName(5) = "nbFinance"
        myName(6) = "nbStock"
        myName(7) = "nbCustomerService"
        myName(8) = "nbHR"
        myName(9) = "*WEB ORDERING"
        myName(10) = "nbGoodsIn"
        myName(11) = "*MOBILE WORKER"
        myName(12) = "nbReports"
        myName(13) = "*ACCOUNTS INTEGRATION"
        myName(14) = "*MULTI CURRENCY"
        ' If this value is blank, no rows are checked and every navigation group is hidden
        ' instead.
        myFromSerial = GetValue("B")
        Dim myRem As Boolean = False
        If Not Trim(myFromSerial) = "" Then
            For myPtr = 1 To 14

                ' myCnt runs from 1 to 14 in step with myPtr and is used as the CODE text, so code
                ' '3' pairs with "CustomerManagement" and nbCRM.
                myString = "SELECT TOP 1 VALUE FROM agSERIALS WHERE CODE='" & myCnt.ToString & "'"
                ' A keyset cursor gives a real RecordCount, which the next line depends on.
                myRs.Open(myString, aform.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
                If myRs.RecordCount > 0 Then
                    mySerial = Trim(FixNull(myRs.Fields("VALUE").Value))
                    If Not mySerial = "" Then
                        ' A module stays enabled only when DecryptSys of the stored value, using
                        ' myFromSerial, equals its myAcc entry exactly.
                        If Not DecryptSys(mySerial, myFromSerial) = myAcc(myCnt) Then
                            myMod.Name = myName(myCnt)
                            ' Names starting with "*" also clear a global feature flag; DisableMod
                            ' still runs and hides any group with that exact Name.
                            If Mid(myName(myCnt), 1, 1) = "*" Then
                                DisableInternalVals(myName(myCnt))
                            End If
                            DisableMod(myMod)
                        End If
                    Else
                        ' An empty VALUE is treated the same as a mismatch.
                        myMod.Name = myName(myCnt)
                        If Mid(myName(myCnt), 1, 1) = "*" Then
                            DisableInternalVals(myName(myCnt))
                        End If
                        DisableMod(myMod)
                    End If
                Else
                    ' No row for this code: the module is disabled, except that nbReports stays
                    ' visible when cnstbHelpDeskVer is True.
                    myMod.Name = myName(myCnt)


                    If Mid(myName(myCnt), 1, 1) = "*" Then
                        DisableInternalVals(myName(myCnt))
                    End If

                    If Not cnstbHelpDeskVer = True Then

                        DisableMod(myMod)
                    Else

                        If Not myMod.Name = "nbReports" Then

                            DisableMod(myMod)


                        End If
                    End If
                End If
                ' The same Recordset object is reused, so it must be closed before the next
                ' iteration opens it again.
                myRs.Close()

                myCnt = myCnt + 1
            Next
        Else

            myRem = True
        End If

        ' Reached only when myFromSerial was blank; hides all groups, including nbUserOpts.
        If myRem = True Then
            For Each myGroup In nbcMain.Groups
                myGroup.Visible = False
            Next
        End If
    End Sub


    ''' <summary>
    ''' myMod acts only as a carrier for a Name; every group in nbcMain with that Name is hidden,
    ''' and a Name with no match changes nothing.
    ''' </summary>
    Private Sub DisableMod(ByVal myMod As NavBarGroup)
        Dim myGroup As NavBarGroup
        For Each myGroup In nbcMain.Groups
            If myGroup.Name = myMod.Name Then myGroup.Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Mid from position 2 drops the leading "*", so "*MULTI CURRENCY" becomes "MULTI CURRENCY" and
    ''' sets cnstMultiCurrency to False; names matching none of the four cases do nothing.
    ''' </summary>
    Private Sub DisableInternalVals(ByVal myStr As String)
        If Mid(myStr, 2, Len(myStr)) = "MULTI CURRENCY" Then
            cnstMultiCurrency = False
        ElseIf Mid(myStr, 2, Len(myStr)) = "ACCOUNTS INTEGRATION" Then
            cnstAccountsIntegration = False
        ElseIf Mid(myStr, 2, Len(myStr)) = "MOBILE WORKER" Then
            cnstPDAAccess = False
        ElseIf Mid(myStr, 2, Len(myStr)) = "WEB ORDERING" Then
            cnstWEBAccess = False
        End If


    End Sub

    Private Sub frmBellerophon_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        Try

        Catch ex As Exception

        End Try
    End Sub

End Class
