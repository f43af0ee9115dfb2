' Hosts several child forms as closable tab pages inside tcUserMenu, one page per feature button.
' Each button handler checks its Boolean flag: when it is clear, the handler builds the child form
' docked to fill, passes it references back to the main window, adds it on a new captioned page,
' selects that page and then calls the child's start routine; otherwise it hands the caption to
' SelectTabPage. Double-clicking a page disposes it and clears the flag whose caption matches.
' Because of this, each caption string must be identical in the creating handler and in
' tcUserMenu_DoubleClick. Disposing the menu clears bUserMenu on myMum.
Imports DevExpress.XtraNavBar
Imports System.Drawing.Drawing2D

Public Class myUserMenu
    ''' <summary>
    ''' Reference handed down to every hosted child form as its myDad.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' The window whose bUserMenu flag is reset when this menu is disposed.
    ''' </summary>
    Public myMum As frmBellerophon
    ''' <summary>
    ''' Set true when the My Internet page is built and cleared when that page is closed by
    ''' double-click; the page flags below follow the same rule for their own captions.
    ''' </summary>
    Public bMyWeb As Boolean
    Public bMyHelp As Boolean
    Public bMyAlerts As Boolean
    Public bMyInteract As Boolean
    Public bMyCust As Boolean
    Public bMyShorts As Boolean
    Public bSysAlerts As Boolean
    Public bCRMAlerts As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Paints a diagonal gradient from white to the colour built from stdCRed, stdCGreen and
    ''' stdCBlue over the whole client area, after the base background.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' A zero-size client rectangle makes the LinearGradientBrush constructor throw, so errors
        ' are ignored and painting carries on.
        On Error Resume Next
        Dim br_InternetGreen As New LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        ' When bRemote is true the gradient is skipped and only the base background shows, though
        ' the brush is still created and disposed.
        If Not bRemote Then
            e.Graphics.FillRectangle(br_InternetGreen, Me.ClientRectangle)
        End If
        br_InternetGreen.Dispose()
    End Sub

    Private Sub btnAlerts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlerts.Click
        Dim myForm As New frmSysAlerts
        ' The flag stops a second click from adding a duplicate page; the new form built above is
        ' simply not hosted in that case.
        If Not bMyAlerts Then
            ' A Form must stop being top-level before it can be added to a TabPage's Controls, or
            ' the Add call throws.
            myForm.TopLevel = False
            myForm.Dock = DockStyle.Fill
            myForm.Visible = True
            myForm.myDad = Me.myDad
            myForm.mymum = myDad
            myForm.MainForm = Me
            bMyAlerts = True
            Dim t_PlainTextPage As New TabPage
            t_PlainTextPage.Controls.Add(myForm)
            t_PlainTextPage.ToolTipText = "Double click to close"
            t_PlainTextPage.Text = "My Alerts"
            t_PlainTextPage.ImageIndex = 2
            tcUserMenu.TabPages.Add(t_PlainTextPage)
            ' The new page is always last, so with one existing page TabCount becomes 2 and index
            ' 1 is selected.
            tcUserMenu.SelectedIndex = tcUserMenu.TabCount - 1
            ' FormLoad runs only after the form is hosted in its page and that page is selected.
            myForm.FormLoad()
        Else
            ' Passes the same caption the page was created with, which is how the open page is
            ' identified.
            SelectTabPage(tcUserMenu, "My Alerts")
        End If
    End Sub

    Private Sub tcUserMenu_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcUserMenu.DoubleClick
        ' Index 0 is never closed, so the first page stays permanently.
        If tcUserMenu.SelectedIndex > 0 Then
            ' Captions are compared exactly; a page whose caption differs from these strings is
            ' still disposed, but its flag stays true, so its button would only try to select a
            ' page that no longer exists.
            If tcUserMenu.SelectedTab.Text = "My Internet" Then bMyWeb = False
            If tcUserMenu.SelectedTab.Text = "My Interaction" Then bMyInteract = False
            If tcUserMenu.SelectedTab.Text = "My Alerts" Then bMyAlerts = False
            If tcUserMenu.SelectedTab.Text = "Help Me" Then bMyHelp = False
            If tcUserMenu.SelectedTab.Text = "My Shortcuts" Then bMyShorts = False
            If tcUserMenu.SelectedTab.Text = "My System Alerts" Then bSysAlerts = False
            If tcUserMenu.SelectedTab.Text = "My CRM Alerts" Then bCRMAlerts = False
            ' Disposing the page removes it from tcUserMenu and disposes the hosted form with it.
            tcUserMenu.SelectedTab.Dispose()
        End If
    End Sub

    Private Sub btnCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCust.Click
        'Customisation menu
    End Sub

    Private Sub btnInternet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInternet.Click
        ThreadLaunchBrowser()
    End Sub

    ''' <summary>
    ''' Called directly from the click handler, so it runs on the UI thread.
    ''' </summary>
    Private Sub ThreadLaunchBrowser()
        If Not bMyWeb Then
            Dim mForm As New frmWeb
            mForm.TopLevel = False
            mForm.Dock = DockStyle.Fill
            mForm.Visible = True
            ' The browser is allowed to navigate and sent to its home page before it is hosted, so
            ' loading starts right away.
            mForm.WebBrowser1.AllowNavigation = True
            mForm.WebBrowser1.GoHome()
            mForm.myDad = Me.myDad
            mForm.MainForm = Me
            bMyWeb = True
            Dim t_PlainTextPage As New TabPage
            t_PlainTextPage.Controls.Add(mForm)
            t_PlainTextPage.ToolTipText = "Double click to close"
            t_PlainTextPage.Text = "My Internet"
            t_PlainTextPage.ImageIndex = 4
            tcUserMenu.TabPages.Add(t_PlainTextPage)
            tcUserMenu.SelectedIndex = tcUserMenu.TabCount - 1
        Else
            SelectTabPage(tcUserMenu, "My Internet")
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim myForm As New frmHelpMe
        If Not bMyHelp Then
            myForm.TopLevel = False
            myForm.Dock = DockStyle.Fill
            myForm.Visible = True
            myForm.myDad = Me.myDad
            myForm.MainForm = Me
            bMyHelp = True
            Dim t_PlainTextPage As New TabPage
            t_PlainTextPage.Controls.Add(myForm)
            t_PlainTextPage.ToolTipText = "Double click to close"
            t_PlainTextPage.Text = "Help Me"
            t_PlainTextPage.ImageIndex = 5
            tcUserMenu.TabPages.Add(t_PlainTextPage)
            tcUserMenu.SelectedIndex = tcUserMenu.TabCount - 1
            myForm.FormStart()
        Else
            SelectTabPage(tcUserMenu, "Help Me")
        End If
    End Sub

    Private Sub btnInteract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInteract.Click
        Dim myForm As New frmUserInteraction
        If Not bMyInteract Then
            myForm.Dock = DockStyle.Fill
            myForm.Visible = True
            myForm.myDad = Me.myDad
            myForm.myMum = Me.myDad
            bMyInteract = True
            Dim t_PlainTextPage As New TabPage
            t_PlainTextPage.Controls.Add(myForm)
            t_PlainTextPage.ToolTipText = "Double click to close"
            t_PlainTextPage.Text = "My Interaction"
            t_PlainTextPage.ImageIndex = 3
            tcUserMenu.TabPages.Add(t_PlainTextPage)
            tcUserMenu.SelectedIndex = tcUserMenu.TabCount - 1
            myForm.frmStart()
        Else
            SelectTabPage(tcUserMenu, "My Interaction")
        End If
    End Sub

    Private Sub myUserMenu_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Errors such as myMum being Nothing are swallowed so that disposal always completes.
        Try
            myMum.bUserMenu = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub myUserMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    ''' <summary>
    ''' Collapses the button panel to zero height or restores it to 56 pixels.
    ''' </summary>
    Private Sub Label1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        If pButts.Height > 0 Then
            pButts.Height = 0
        Else
            pButts.Height = 56
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other pages, this one gets no tooltip or image index, and the child's myMum is
    ''' this menu rather than the main window.
    ''' </summary>
    Private Sub btShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btShort.Click
        If Not bMyShorts Then
            Dim myForm As New frmUserShortcuts
            Dim oTp As New TabPage
            myForm.Dock = DockStyle.Fill
            myForm.Visible = True
            myForm.myDad = Me.myDad
            myForm.myMum = Me
            bMyShorts = True
            ' TopLevel is cleared here, after the other properties but still before Controls.Add,
            ' which is the point where it matters.
            myForm.TopLevel = False
            oTp.Controls.Add(myForm)
            oTp.Text = "My Shortcuts"
            tcUserMenu.TabPages.Add(oTp)
            tcUserMenu.SelectedIndex = tcUserMenu.TabCount - 1
            myForm.FormStart()
        Else
            SelectTabPage(tcUserMenu, "My Shortcuts")
        End If
    End Sub

    ''' <summary>
    ''' Uses the same form class and image index as My Alerts but keeps its own flag and caption, so
    ''' both pages can be open at once.
    ''' </summary>
    Private Sub btnSysAlerts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSysAlerts.Click
        Dim myForm As New frmSysAlerts
        If Not bSysAlerts Then
            myForm.TopLevel = False
            myForm.Dock = DockStyle.Fill
            myForm.Visible = True
            myForm.myDad = Me.myDad
            myForm.mymum = myDad
            myForm.MainForm = Me
            bSysAlerts = True
            Dim t_PlainTextPage As New TabPage
            t_PlainTextPage.Controls.Add(myForm)
            t_PlainTextPage.ToolTipText = "Double click to close"
            t_PlainTextPage.Text = "My System Alerts"
            t_PlainTextPage.ImageIndex = 2
            tcUserMenu.TabPages.Add(t_PlainTextPage)
            tcUserMenu.SelectedIndex = tcUserMenu.TabCount - 1
            myForm.FormLoad()
        Else
            SelectTabPage(tcUserMenu, "My System Alerts")
        End If
    End Sub

    Private Sub btnCRMAlerts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCRMAlerts.Click
        Dim myForm As New frmCRMAlerts
        If Not bCRMAlerts Then
            myForm.TopLevel = False
            myForm.Dock = DockStyle.Fill
            myForm.Visible = True
            myForm.myDad = Me.myDad
            myForm.MainForm = Me
            bCRMAlerts = True
            Dim t_PlainTextPage As New TabPage
            t_PlainTextPage.Controls.Add(myForm)
            t_PlainTextPage.ToolTipText = "Double click to close"
            t_PlainTextPage.Text = "My CRM Alerts"
            t_PlainTextPage.ImageIndex = 2
            tcUserMenu.TabPages.Add(t_PlainTextPage)
            tcUserMenu.SelectedIndex = tcUserMenu.TabCount - 1
            ' As with the other alert pages, FormLoad runs only after the page has been added and
            ' selected.
            myForm.FormLoad()
        Else
            SelectTabPage(tcUserMenu, "My CRM Alerts")
        End If
    End Sub
End Class
