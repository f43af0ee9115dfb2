' Hosts the route-management screens as tabs inside one form. Each ribbon button builds a child
' form, embeds it borderless in a new page of xtcManageRoutes, starts it and logs it through
' myDad. A per-kind flag makes later clicks select the existing page by its caption instead of
' adding another one. On load every existing control gets a hover-help handler, and on disposal
' the form clears its owner's bManage flag and removes its own screen log entry.
Imports System.Windows.Forms

Public Class frmDispManageRoutes

    ''' <summary>
    ''' mymum is the owner whose bManage flag is reset on disposal; myDad supplies the user id, the
    ''' active navigation group and the log and help context.
    ''' </summary>
    Public mymum As frmBellerophon, MainForm As Form, myDad As frmBellerophon
    ''' <summary>
    ''' Each flag is set to True when its tab is first created, after which the matching button only
    ''' reselects that tab by its caption.
    ''' </summary>
    Public bAddVan, bAddRoute, bViewRoute, bAssignVan As Boolean


    Private Sub lblFormText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFormText.Click

    End Sub
    Private Sub lblFormText_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFormText.DoubleClick
        ' Double-clicking the caption label toggles the ribbon, so the user can hide it to gain
        ' space.
        ribcDispManageRoutes.Visible = Not ribcDispManageRoutes.Visible
    End Sub
    Private Sub DispManageRoutes_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

        Try
            ' Each cleanup step has its own Try so that a missing owner does not stop the screen
            ' log entry from being removed.
            mymum.bManage = False
        Catch ex As Exception

        End Try
        Try
            ' Tag must hold a number for CLng to succeed; any failure here is swallowed, so
            ' disposal never throws.
            DelUserScreen(CLng(Me.Tag), myDad, 0L)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub bbiAddVan_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAddVan.ItemClick
        ' The new form is used only in the first branch; when the tab already exists it is not
        ' shown or started.
        Dim pnew As New frmDispAddVan
        If bAddVan = False Then
            ' TopLevel must be False before the form can be added as a child control of the tab
            ' page.
            pnew.TopLevel = False
            pnew.Dock = DockStyle.Fill
            pnew.Visible = True
            pnew.myDad = myDad
            pnew.mymum = Me
            pnew.MainForm = Me
            bAddVan = True

            Dim tp As New DevExpress.XtraTab.XtraTabPage()
            tp.Controls.Add(pnew)
            tp.Text = "Add/Amend Vans"
            tp.ImageIndex = 0
            xtcManageRoutes.TabPages.Add(tp)
            xtcManageRoutes.SelectedTabPage = tp
            ' FormStart runs after the page is added and selected, so the child form is already
            ' parented and visible when it starts.
            pnew.FormStart()
            ' The log id is stored in the child's Tag, the same slot this form reads back when it
            ' is disposed.
            pnew.Tag = LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, tp.Text, myDad)
        Else
            ' The caption passed here must match the tp.Text set above, or the lookup cannot find
            ' the page.
            SelectNewTabPage(xtcManageRoutes, "Add/Amend Vans")
        End If
    End Sub

    Private Sub bbiAddRoute_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAddRoute.ItemClick
        Dim pnew As New frmDispAddRoute
        If bAddRoute = False Then
            pnew.TopLevel = False
            pnew.Dock = DockStyle.Fill
            pnew.Visible = True
            pnew.myDad = myDad
            pnew.mymum = Me
            pnew.MainForm = Me
            bAddRoute = True

            Dim tp As New DevExpress.XtraTab.XtraTabPage()
            tp.Controls.Add(pnew)
            tp.Text = "Add/Amend Routes"
            tp.ImageIndex = 1
            xtcManageRoutes.TabPages.Add(tp)
            xtcManageRoutes.SelectedTabPage = tp
            pnew.FormStart()
            pnew.Tag = LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, tp.Text, myDad)
        Else
            SelectNewTabPage(xtcManageRoutes, "Add/Amend Routes")
        End If
    End Sub

    Private Sub bbiAssignVans_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAssignVans.ItemClick
        Dim pnew As New frmDispAssignVan
        If bAssignVan = False Then
            pnew.TopLevel = False
            pnew.Dock = DockStyle.Fill
            pnew.Visible = True
            pnew.myDad = myDad
            pnew.mymum = Me
            pnew.MainForm = Me
            bAssignVan = True

            Dim tp As New DevExpress.XtraTab.XtraTabPage()
            tp.Controls.Add(pnew)
            tp.Text = "Assign Vans to Scheduled Routes"
            tp.ImageIndex = 2
            xtcManageRoutes.TabPages.Add(tp)
            xtcManageRoutes.SelectedTabPage = tp
            pnew.FormStart()
            pnew.Tag = LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, tp.Text, myDad)
        Else
            SelectNewTabPage(xtcManageRoutes, "Assign Vans to Scheduled Routes")
        End If
    End Sub

    Private Sub bbiViewRoutes_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiViewRoutes.ItemClick
        Dim pnew As New frmDispViewRoutes
        If bViewRoute = False Then
            pnew.TopLevel = False
            pnew.Dock = DockStyle.Fill
            pnew.Visible = True
            pnew.myDad = myDad
            pnew.mymum = Me
            pnew.MainForm = Me
            bViewRoute = True

            Dim tp As New DevExpress.XtraTab.XtraTabPage()
            tp.Controls.Add(pnew)
            tp.Text = "View Routes"
            tp.ImageIndex = 3
            xtcManageRoutes.TabPages.Add(tp)
            xtcManageRoutes.SelectedTabPage = tp
            pnew.FormStart()
            pnew.Tag = LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, tp.Text, myDad)
        Else
            SelectNewTabPage(xtcManageRoutes, "View Routes")
        End If
    End Sub
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sObjName As String
        Try
            ' Text is late-bound, so a sender without a Text property throws, and the help topic
            ' falls back to "Help".
            sObjName = sender.text
        Catch
            sObjName = "Help"
        End Try
        If sObjName = "" Then sObjName = "Help"
        ' Name is also late-bound, and together with the form name it identifies which control's
        ' help to show.
        ShowHelp(Me.Name, sender.Name, myDad, sObjName, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim cnTest As Control
        ' Child controls are wired before their parent, so nested controls at any depth also get
        ' hover help.
        For Each cnTest In ParentCont.Controls
            If cnTest.Controls.Count > 0 Then
                ItterateControls(cnTest)
            End If
            Try
                AddHandler cnTest.MouseHover, AddressOf DoHelp
            Catch Excp As Exception
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This wiring runs only once, at load, so controls added later inside the tab pages are
        ' not covered.
        ItterateControls(Me)
    End Sub

    Private Sub xtcManageRoutes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles xtcManageRoutes.DoubleClick
        ' The count check prevents a double-click on an empty tab control from disposing Nothing.
        If xtcManageRoutes.TabPages.Count > 0 Then
            ' Disposing the page removes it from the tab control along with the child form
            ' embedded in it.
            xtcManageRoutes.SelectedTabPage.Dispose()
        End If
    End Sub
End Class
