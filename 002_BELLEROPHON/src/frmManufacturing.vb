' Runs a manufacturing hub form that opens each workshop screen as a child form on a page of the
' tcManageRoutes tab control. Each button handler builds its child form, turns it into a docked,
' non-top-level control, hands it the shared frmBellerophon reference held in myDad, adds it to a
' new page, selects that page and, for most screens, calls the child's start method. A Boolean
' field per screen stops a second copy; later clicks only reselect the page by its title through
' SelectTabPage. On load the form is skinned and every control gets a hover handler that opens
' help.
Imports System.Drawing.Drawing2D
Public Class frmManufacturing
    ''' <summary>
    ''' Typed as this same form class; nothing in this class reads or assigns it.
    ''' </summary>
    Public mymum As frmManufacturing
    Public MainForm As Windows.Forms.Form
    ''' <summary>
    ''' Parent application form, given by whoever creates this form; it must be set before any
    ''' button is clicked, because the handlers read myDad.UserId and pass it to each child as both
    ''' myDad and mymum.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Set only when the Factory Orders page is first built, so other code can reach that child
    ''' form; it stays Nothing until then.
    ''' </summary>
    Public myBrother As frmFactOrders2
    Public myBrotherSF As frmFactOrders2SF
    ''' <summary>
    ''' One flag per child screen. Each is set True by the handler that first builds that screen's
    ''' page, after which the handler only reselects the page by its title.
    ''' </summary>
    Public bmyCap As Boolean
    Public bAddVan As Boolean
    Public bLabels As Boolean
    Public bAddRoute As Boolean
    Public bFactOrders As Boolean
    Public bFactOrdersSF As Boolean
    Public bOrders As Boolean
    Public bmyBatches As Boolean
    Public bmysawqueue As Boolean
    Public bMiss As Boolean
    Public bMulVan As Boolean
    Public bmyWTops As Boolean
    Public bmyWtops1 As Boolean
    ''' <summary>
    ''' Paints a diagonal gradient from white to the colour made from the shared stdCRed, stdCGreen
    ''' and stdCBlue values over the base background.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)


        MyBase.OnPaintBackground(e)


        ' Any failure below, such as colour values outside 0 to 255 or a zero-size client area
        ' that the gradient brush rejects, is skipped silently, leaving only the base background.
        On Error Resume Next
        Dim pnt As New LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)

        ' When bRemote is True the gradient is not drawn, though the brush is still created and
        ' disposed.
        If bRemote = False Then
            e.Graphics.FillRectangle(pnt, Me.ClientRectangle)


        End If
        pnt.Dispose()
    End Sub
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


    Private Sub frmManageRoutes_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed


    End Sub

    ''' <summary>
    ''' Handles Load despite its name, so Skin runs once when the form loads, alongside frmGen_Load.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    Private Sub tcManageRoutes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcManageRoutes.DoubleClick
        ' Index 0 is never closed, so the first page always stays; -1, meaning no page is
        ' selected, also exits. Disposing the page removes it and the child form inside it.
        If tcManageRoutes.SelectedIndex <= 0 Then Exit Sub
        tcManageRoutes.SelectedTab.Dispose()
    End Sub

    ''' <summary>
    ''' Opens Production Planning; the other single-instance handlers below follow the same steps
    ''' with a different form, title, icon index and flag.
    ''' </summary>
    Private Sub btnAddRoute_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bProdPlan.Click
        ' Asks CanUserAccess with this form's name, the clicked button's Name and the user id;
        ' False aborts before anything is built.
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then Exit Sub
        ' The form is constructed on every click, even when the flag is already set and it is
        ' never shown.
        Dim frmCh As New frmManuCutSched
        If bAddRoute = False Then
            ' A form must stop being top-level before it can be added to a TabPage's controls;
            ' adding a top-level form as a child raises an exception.
            frmCh.TopLevel = False
            frmCh.Dock = DockStyle.Fill
            frmCh.Visible = True
            frmCh.myDad = myDad
            frmCh.mymum = myDad
            frmCh.MainForm = Me
            ' Set before the page is added, so a later click takes the SelectTabPage branch.
            bAddRoute = True
            Dim myPage As New TabPage
            myPage.Controls.Add(frmCh)
            myPage.ToolTipText = "Double click to close"
            myPage.Text = "Production Planning"
            myPage.ImageIndex = 1
            tcManageRoutes.TabPages.Add(myPage)
            ' The new page was appended last, so TabCount - 1 selects it.
            tcManageRoutes.SelectedIndex = tcManageRoutes.TabCount - 1
            ' Starts the child only after it is parented, docked and visible on the selected page.
            frmCh.FormStart()
        Else
            ' The title passed here must match the page text set above exactly, or the existing
            ' page is not found.
            SelectTabPage(tcManageRoutes, "Production Planning")
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCutList.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then Exit Sub
        Dim frmCh As New frmManuCutList
        If bAddVan = False Then
            frmCh.TopLevel = False
            frmCh.Dock = DockStyle.Fill
            frmCh.Visible = True
            frmCh.myDad = myDad
            frmCh.mymum = myDad
            frmCh.MainForm = Me
            bAddVan = True
            Dim myPage As New TabPage
            myPage.Controls.Add(frmCh)
            myPage.ToolTipText = "Double click to close"
            myPage.Text = "Cutting Lists"
            myPage.ImageIndex = 1
            tcManageRoutes.TabPages.Add(myPage)
            tcManageRoutes.SelectedIndex = tcManageRoutes.TabCount - 1
            frmCh.FormStart()
        Else
            SelectTabPage(tcManageRoutes, "Cutting Lists")
        End If

    End Sub

    Private Sub btnFactOrders_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFactOrders.Click
        ' Unlike the Production Planning handler, this one makes no CanUserAccess check.
        Dim frmCh As New frmFactOrders2
        If bFactOrders = False Then
            frmCh.TopLevel = False
            frmCh.Dock = DockStyle.Fill
            frmCh.Visible = True
            frmCh.myDad = myDad
            frmCh.mymum = myDad
            ' Keeps a reference to the new Factory Orders child in myBrother.
            myBrother = frmCh
            frmCh.MainForm = Me
            bFactOrders = True
            Dim myPage As New TabPage
            myPage.Controls.Add(frmCh)
            myPage.ToolTipText = "Double click to close"
            myPage.Text = "Factory Orders"
            myPage.ImageIndex = 2
            tcManageRoutes.TabPages.Add(myPage)
            tcManageRoutes.SelectedIndex = tcManageRoutes.TabCount - 1
            frmCh.FormStart()
        Else
            SelectTabPage(tcManageRoutes, "Factory Orders")
        End If

    End Sub

    Private Sub btSAWS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSAWS.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then Exit Sub
        Dim frmCh As New frmManuSawQueue
        If bmysawqueue = False Then
            frmCh.TopLevel = False
            frmCh.Dock = DockStyle.Fill
            frmCh.Visible = True
            frmCh.myDad = myDad
            frmCh.mymum = myDad
            frmCh.MainForm = Me
            bmysawqueue = True
            Dim myPage As New TabPage
            myPage.Controls.Add(frmCh)
            myPage.ToolTipText = "Double click to close"
            myPage.Text = "Saw Queues"
            myPage.ImageIndex = 2
            tcManageRoutes.TabPages.Add(myPage)
            tcManageRoutes.SelectedIndex = tcManageRoutes.TabCount - 1
            frmCh.FormStart()
        Else
            SelectTabPage(tcManageRoutes, "Saw Queues")
        End If

    End Sub

    Private Sub btnFactOrdersSF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFactOrdersSF.Click
        Dim frmCh As New frmFactOrders2SF
        If bFactOrdersSF = False Then
            frmCh.TopLevel = False
            frmCh.Dock = DockStyle.Fill
            frmCh.Visible = True
            frmCh.myDad = myDad
            frmCh.mymum = myDad
            ' Kept in myBrotherSF, separately from the plain Factory Orders child.
            myBrotherSF = frmCh
            frmCh.MainForm = Me
            bFactOrdersSF = True
            Dim myPage As New TabPage
            myPage.Controls.Add(frmCh)
            myPage.ToolTipText = "Double click to close"
            myPage.Text = "Factory Orders Shop Floor"
            myPage.ImageIndex = 2
            tcManageRoutes.TabPages.Add(myPage)
            tcManageRoutes.SelectedIndex = tcManageRoutes.TabCount - 1
            frmCh.FormStart()
        Else
            SelectTabPage(tcManageRoutes, "Factory Orders Shop Floor")
        End If

    End Sub

    Private Sub btREMAIN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btREMAIN.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then Exit Sub
        Dim frmCh As New frmmanuViewOrders
        If bOrders = False Then
            frmCh.TopLevel = False
            frmCh.Dock = DockStyle.Fill
            frmCh.Visible = True
            frmCh.myDad = myDad
            frmCh.mymum = myDad
            frmCh.MainForm = Me
            bOrders = True
            Dim myPage As New TabPage
            myPage.Controls.Add(frmCh)
            myPage.ToolTipText = "Double click to close"
            myPage.Text = "View Orders"
            myPage.ImageIndex = 2
            tcManageRoutes.TabPages.Add(myPage)
            tcManageRoutes.SelectedIndex = tcManageRoutes.TabCount - 1
            ' Visual Basic names are case-insensitive, so formStart calls the same member as
            ' FormStart.
            frmCh.formStart()
        Else
            SelectTabPage(tcManageRoutes, "View Orders")
        End If

    End Sub

    Private Sub btLabels_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btLabels.Click
        ' Neither MainForm is assigned nor a start method called here; the page shows frmLabels as
        ' its constructor leaves it.
        Dim frmCh As New frmLabels
        If bLabels = False Then
            frmCh.TopLevel = False
            frmCh.Dock = DockStyle.Fill
            frmCh.Visible = True
            frmCh.myDad = myDad
            frmCh.myMum = myDad

            bLabels = True
            Dim myPage As New TabPage
            myPage.Controls.Add(frmCh)
            myPage.ToolTipText = "Double click to close"
            myPage.Text = "Multiple Labels"
            myPage.ImageIndex = 1
            tcManageRoutes.TabPages.Add(myPage)
            tcManageRoutes.SelectedIndex = tcManageRoutes.TabCount - 1
        Else
            SelectTabPage(tcManageRoutes, "Multiple Labels")
        End If


    End Sub

    Private Sub Label1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        ' Collapses the button panel to zero height, or restores it to 56 pixels if already
        ' collapsed.
        If pButts.Height > 0 Then
            pButts.Height = 0
        Else
            pButts.Height = 56
        End If

    End Sub

    Private Sub btMillMissing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btMillMissing.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then Exit Sub
        Dim frmCh As New frmMillMiss
        If bMiss = False Then
            frmCh.TopLevel = False
            frmCh.Dock = DockStyle.Fill
            frmCh.Visible = True
            frmCh.myDad = myDad
            frmCh.myMum = myDad

            bMiss = True
            Dim myPage As New TabPage
            myPage.Controls.Add(frmCh)
            myPage.ToolTipText = "Double click to close"
            myPage.Text = "Missing Parts"
            myPage.ImageIndex = 1
            tcManageRoutes.TabPages.Add(myPage)
            tcManageRoutes.SelectedIndex = tcManageRoutes.TabCount - 1
            frmCh.FormStart()
        Else
            SelectTabPage(tcManageRoutes, "Missing Parts")
        End If

    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btBatchSched.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then Exit Sub
        ' Finds an open Batch Schedule page by scanning every page title instead of keeping a
        ' flag, so a page closed by double-click no longer counts and a new one can be built.
        Dim found As Boolean = False
        For i As Int32 = 0 To tcManageRoutes.TabCount - 1
            If tcManageRoutes.TabPages(i).Text = "Batch Schedule" Then
                found = True
            End If
        Next
        If Not found Then
            ' Repeats the access check already made at the top of the handler, so the result is
            ' the same unless the check changes between calls.
            If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
                Dim manubs As New frmBatchSched
                manubs.TopLevel = False
                manubs.Visible = True
                manubs.Dock = DockStyle.Fill
                manubs.myDad = myDad
                Dim Page1 As New TabPage
                Page1.Controls.Add(manubs)
                Page1.Text = "Batch Schedule"
                ' Records the new page's title in the shared cnstMainTabPageOn value.
                cnstMainTabPageOn = Page1.Text
                Page1.ToolTipText = "Double click to close"
                ' Unlike the other handlers, FrmStart runs before the page is added to the tab
                ' control.
                manubs.FrmStart()
                tcManageRoutes.TabPages.Add(Page1)
                tcManageRoutes.SelectedIndex = tcManageRoutes.TabCount - 1
            End If
        Else
            SelectTabPage(tcManageRoutes, "Batch Schedule")
        End If

    End Sub

    Private Sub btnVenMull_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVenMull.Click
        Dim frmCh As New frmMulVan
        If bMulVan = False Then
            frmCh.TopLevel = False
            frmCh.Dock = DockStyle.Fill
            frmCh.Visible = True
            frmCh.myDad = myDad
            frmCh.mymum = myDad
            frmCh.MainForm = Me
            bMulVan = True
            Dim myPage As New TabPage
            myPage.Controls.Add(frmCh)
            myPage.ToolTipText = "Double click to close"
            myPage.Text = "Veneers,Mullions,Specials & Sprayshop"
            myPage.ImageIndex = 2
            tcManageRoutes.TabPages.Add(myPage)
            tcManageRoutes.SelectedIndex = tcManageRoutes.TabCount - 1
            frmCh.FormStart()
        Else
            SelectTabPage(tcManageRoutes, "Veneers,Mullions,Specials & Sprayshop")
        End If

    End Sub

    Private Sub btBatch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btBatch.Click
        Dim frmCh As New frmBatchQueue
        If bmyBatches = False Then
            frmCh.TopLevel = False
            frmCh.Dock = DockStyle.Fill
            frmCh.Visible = True
            frmCh.myDad = myDad
            frmCh.mymum = myDad
            bmyBatches = True
            Dim myPage As New TabPage
            myPage.Controls.Add(frmCh)
            myPage.ToolTipText = "Double click to close"
            myPage.Text = "Batch Queues"
            myPage.ImageIndex = 3
            tcManageRoutes.TabPages.Add(myPage)
            tcManageRoutes.SelectedIndex = tcManageRoutes.TabCount - 1
            ' The Batch Queues child is started through FormLoad rather than a FormStart method.
            frmCh.FormLoad()
        Else
            SelectTabPage(tcManageRoutes, "Batch Queues")
        End If

    End Sub

    Private Sub frmWorktops_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles frmWorktops.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then Exit Sub
        ' The form type is written with its BELLEROPHON namespace because the button handled here
        ' is also named frmWorktops.
        Dim frmCh As New BELLEROPHON.frmWorktops
        If bmyWTops = False Then
            frmCh.TopLevel = False
            frmCh.Dock = DockStyle.Fill
            frmCh.Visible = True
            frmCh.myDad = myDad
            frmCh.myMum = myDad

            bmyWTops = True
            Dim myPage As New TabPage
            myPage.Controls.Add(frmCh)
            myPage.ToolTipText = "Double click to close"
            myPage.Text = "Worktops"
            myPage.ImageIndex = 3
            tcManageRoutes.TabPages.Add(myPage)
            tcManageRoutes.SelectedIndex = tcManageRoutes.TabCount - 1
            frmCh.frmStart()
        Else
            SelectTabPage(tcManageRoutes, "Worktops")
        End If

    End Sub

    Private Sub btCapEst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCapEst.Click
        Dim frmCh As New frmCapEst
        If bmyCap = False Then
            frmCh.TopLevel = False
            frmCh.Dock = DockStyle.Fill
            frmCh.Visible = True
            frmCh.myDad = myDad
            frmCh.mymum = myDad
            bmyCap = True
            Dim myPage As New TabPage
            myPage.Controls.Add(frmCh)
            myPage.ToolTipText = "Double click to close"
            myPage.Text = "Capacity Forecast"
            myPage.ImageIndex = 3
            tcManageRoutes.TabPages.Add(myPage)
            tcManageRoutes.SelectedIndex = tcManageRoutes.TabCount - 1
            frmCh.frmStart()
        Else
            SelectTabPage(tcManageRoutes, "Capacity Forecast")
        End If

    End Sub

    Private Sub btnWorktops1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWorktops1.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then Exit Sub
        ' Builds the Worktops Beta page from frmWorktops1, with its own flag independent of the
        ' Worktops page.
        Dim frmCh As New frmWorktops1
        If bmyWtops1 = False Then
            frmCh.TopLevel = False
            frmCh.Dock = DockStyle.Fill
            frmCh.Visible = True
            frmCh.myDad = myDad
            frmCh.myMum = myDad

            bmyWtops1 = True
            Dim myPage As New TabPage
            myPage.Controls.Add(frmCh)
            myPage.ToolTipText = "Double click to close"
            myPage.Text = "Worktops Beta"
            myPage.ImageIndex = 3
            tcManageRoutes.TabPages.Add(myPage)
            tcManageRoutes.SelectedIndex = tcManageRoutes.TabCount - 1
            frmCh.frmStart()
        Else
            SelectTabPage(tcManageRoutes, "Worktops Beta")
        End If

    End Sub
    ''' <summary>
    ''' Shows help for the hovered control, using its Text as the help title and its Name to
    ''' identify it.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim helpText As String
        Try
            ' The sender is late-bound, so a sender that does not expose Text throws here and the
            ' title falls back to Help.
            helpText = sender.text

        Catch ex As Exception
            helpText = "Help"
        End Try
        ' An empty Text also falls back to Help.
        If helpText = "" Then helpText = "Help"
        ' Name is read late-bound too; this line is outside the Try, so a failure reading it is
        ' not caught here.
        ShowHelp(Me.Name, sender.Name, myDad, helpText, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, attaching DoHelp to the MouseHover event of each control
    ''' it finds.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each ctl As Control In ParentCont.Controls
            ' Children are handled before their parent, so containers such as panels also get the
            ' hover handler.
            If ctl.Controls.Count > 0 Then ItterateControls(ctl)
            Try
                ' Any failure to attach is ignored, and the walk carries on with the next control.
                AddHandler ctl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Runs once at load, so controls added later, such as child forms placed on new tab pages, get
    ''' no hover help from it.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
