''' <summary>
''' Hosts user-management pages in a tab control, skins itself on load and paints a gradient
''' background unless bRemote is set. The New button embeds a frmUserNew page as a child form in a
''' new tab, and the bUserNew flag makes later clicks call SelectTabPage with that tab's title
''' instead of adding another. Double-clicking any tab except the first disposes it. On load every
''' nested control gets a MouseHover handler that opens help keyed by form name and control name,
''' and disposal clears bUser on myMum.
''' </summary>
Public Class frmUsers
    Inherits System.Windows.Forms.Form
    Public bUserNew As Boolean
#Region "   Variables"
    Public myDad As frmBellerophon
    Public myMum As mySystemMenu
    Public MainForm As System.Windows.Forms.Form
#End Region

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' Any error from building the brush or filling is skipped silently; the base background
        ' has already been painted above.
        On Error Resume Next
        Dim oBrush As New _
        System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, _
        Color.White, _
        Color.FromArgb(stdCRed, stdCGreen, stdCBlue), _
        Drawing2D.LinearGradientMode.BackwardDiagonal)

        ' When bRemote is True only the plain base background shows, but the brush is still
        ' disposed.
        If bRemote = False Then

            e.Graphics.FillRectangle(oBrush, Me.ClientRectangle)
        End If
        oBrush.Dispose()

    End Sub

    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        BELLEROPHON.s3GBCode.Skin(Me)

    End Sub

    Private Sub frmUsers_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

        myMum.bUser = False

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click

#Region "   New/Amend Product Classes Page"


        Dim frmPage As New frmUserNew

        If Not bUserNew Then


            ' A Form must stop being top-level before it can be added as a child control of the
            ' TabPage.
            frmPage.TopLevel = False
            frmPage.Dock = DockStyle.Fill
            frmPage.Visible = True
            frmPage.myDad = myDad
            frmPage.MainForm = Me
            bUserNew = True

            Dim tabNewProductClasses As New TabPage
            tabNewProductClasses.Controls.Add(frmPage)
            tabNewProductClasses.ToolTipText = "Double click to close"
            tabNewProductClasses.Text = "New/Amend Users" '20020821
            tabNewProductClasses.ImageIndex = 1
            tcUsers.TabPages.Add(tabNewProductClasses)
            ' The new tab is always last, so TabCount - 1 selects it before FormStart runs.
            tcUsers.SelectedIndex = tcUsers.TabCount - 1
            frmPage.FormStart()

        Else

            SelectTabPage(tcUsers, "New/Amend Users")

        End If

#End Region

    End Sub

    Private Sub tcUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcUsers.DoubleClick
        ' Index 0 is never disposed, so the first tab always stays open.
        If tcUsers.SelectedIndex > 0 Then

            tcUsers.SelectedTab.Dispose()

        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click


    End Sub
    Private Sub Label1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        ' Double-click toggles the button panel between hidden (height 0) and 56 pixels.
        If pBtns.Height > 0 Then

            pBtns.Height = 0


        Else

            pBtns.Height = 56

        End If

    End Sub

    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sHelp As String
        ' Text is read late-bound, so a sender without it falls back to "Help", as does an empty
        ' caption.
        Try
            sHelp = sender.text

        Catch ex As Exception
            sHelp = "Help"

        End Try

        If sHelp = "" Then sHelp = "Help"

        ShowHelp(Me.Name, sender.Name, myDad, sHelp, Nothing)

    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim ctlLoop As Control

        For Each ctlLoop In ParentCont.Controls

            ' Children are visited first, so controls at every depth get the hover handler.
            If ctlLoop.Controls.Count > 0 Then ItterateControls(ctlLoop)

            Try

                AddHandler ctlLoop.MouseHover, AddressOf Me.DoHelp


            Catch ex As Exception

            End Try

        Next ctlLoop


    End Sub
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ItterateControls(Me)

    End Sub
End Class
