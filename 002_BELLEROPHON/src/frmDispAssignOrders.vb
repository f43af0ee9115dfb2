''' <summary>
''' Hosts up to three order-viewing child forms as tabs in xtcAssignOrders, each opened from a
''' ribbon button. Each button handler makes its child a non-top-level form docked to fill a new tab
''' page and passes it myDad and this form. It then sets a flag so that later clicks only reselect
''' the tab by its caption, calls FormStart, and stores the screen-log result in the child's Tag. On
''' load every nested control gets a mouse-hover help handler, and disposal clears the owner's
''' bAssignOrd flag.
''' </summary>
Public Class frmDispAssignOrders

    ''' <summary>
    ''' Passed on to each child form, and also used here for the user id, the active navigation
    ''' group caption and help.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Owner form whose bAssignOrd flag is reset to False when this form is disposed.
    ''' </summary>
    Public mymum As frmBellerophon
    Public MainForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Each flag turns True once its tab page is created, and after that its button only reselects
    ''' the page by caption.
    ''' </summary>
    Public bAssigned, bUnAssigned, bViewOrders As Boolean

    Private Sub lblFormText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFormText.Click

    End Sub

   
    Private Sub lblFormText_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFormText.DoubleClick
        ' Double-clicking the caption label shows or hides the ribbon.
        ribcAssignOrds.Visible = Not ribcAssignOrds.Visible
    End Sub

    Private Sub bbiAssigned_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAssigned.ItemClick

        Dim ViewOrdsAssigned As New frmViewAssignedOrds
        If Not bAssigned Then
            ' A form must have TopLevel False before WinForms lets it be added as a child control
            ' of the tab page.
            ViewOrdsAssigned.TopLevel = False
            ViewOrdsAssigned.Dock = System.Windows.Forms.DockStyle.Fill
            ViewOrdsAssigned.Visible = True
            ViewOrdsAssigned.myDad = myDad
            ' mymum and MainForm both point back to this host form.
            ViewOrdsAssigned.mymum = Me
            ViewOrdsAssigned.MainForm = Me
            bAssigned = True
            Dim pg As New DevExpress.XtraTab.XtraTabPage
            pg.Controls.Add(ViewOrdsAssigned)
            pg.Text = "View Orders Assigned to Routes"
            pg.ImageIndex = 0
            Me.xtcAssignOrders.TabPages.Add(pg)
            Me.xtcAssignOrders.SelectedTabPage = pg

            ' FormStart runs only after the page has been added and selected.
            ViewOrdsAssigned.FormStart()

            ' log while loding the form
            ViewOrdsAssigned.Tag = s3GBCode.LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, pg.Text, myDad)

        Else
            ' The caption passed here must match pg.Text exactly, or the existing page is not
            ' found by its text.
            s3GBCode.SelectNewTabPage(Me.xtcAssignOrders, "View Orders Assigned to Routes")
        End If

    End Sub

    Private Sub bbiNotAssigned_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiNotAssigned.ItemClick

        Dim ViewOrdsUnAssigned As New frmViewUnAssignedOrds
        If Not bUnAssigned Then
            ViewOrdsUnAssigned.TopLevel = False
            ViewOrdsUnAssigned.Dock = System.Windows.Forms.DockStyle.Fill
            ViewOrdsUnAssigned.Visible = True
            ViewOrdsUnAssigned.myDad = myDad
            ViewOrdsUnAssigned.mymum = Me
            ViewOrdsUnAssigned.MainForm = Me
            bUnAssigned = True
            Dim pg As New DevExpress.XtraTab.XtraTabPage
            pg.Controls.Add(ViewOrdsUnAssigned)
            pg.Text = "View Orders Not Assigned to Routes"
            ' Each of the three tabs uses its own image index: 0, 1 or 2.
            pg.ImageIndex = 1
            Me.xtcAssignOrders.TabPages.Add(pg)
            Me.xtcAssignOrders.SelectedTabPage = pg

            ViewOrdsUnAssigned.FormStart()

            ' log while loding the form
            ViewOrdsUnAssigned.Tag = s3GBCode.LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, pg.Text, myDad)

        Else
            s3GBCode.SelectNewTabPage(Me.xtcAssignOrders, "View Orders Not Assigned to Routes")
        End If

    End Sub

    Private Sub bbiViewOrds_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiViewOrds.ItemClick
        Dim ViewOrdsBoth As New frmDispViewOrdersOnRoutes
        If Not bViewOrders Then
            ViewOrdsBoth.TopLevel = False
            ViewOrdsBoth.Dock = System.Windows.Forms.DockStyle.Fill
            ViewOrdsBoth.Visible = True
            ViewOrdsBoth.myDad = myDad
            ViewOrdsBoth.mymum = Me
            ViewOrdsBoth.MainForm = Me
            bViewOrders = True
            Dim pg As New DevExpress.XtraTab.XtraTabPage
            pg.Controls.Add(ViewOrdsBoth)
            pg.Text = "View Orders Assigned and Not Assigned to Routes"
            pg.ImageIndex = 2
            Me.xtcAssignOrders.TabPages.Add(pg)
            Me.xtcAssignOrders.SelectedTabPage = pg

            ViewOrdsBoth.FormStart()

            ' log while loding the form
            ViewOrdsBoth.Tag = s3GBCode.LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, pg.Text, myDad)

        Else
            s3GBCode.SelectNewTabPage(Me.xtcAssignOrders, "View Orders Assigned and Not Assigned to Routes")
        End If
    End Sub

    Private Sub xtcAssignOrders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles xtcAssignOrders.DoubleClick
        If xtcAssignOrders.TabPages.Count > 0 Then
            ' Disposing the selected page removes it together with its hosted form. The Count
            ' check skips the call when no page is open.
            xtcAssignOrders.SelectedTabPage.Dispose()
        End If
    End Sub

    Private Sub frmDispAssignOrders_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            ' The empty Catch covers the case where mymum was never set.
            mymum.bAssignOrd = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sRef As String
        Try
            ' sender is late bound. A sender without a Text property raises an exception and falls
            ' back to "Help", and so does a control whose text is empty.
            sRef = sender.text
        Catch ex As Exception
            sRef = "Help"
        End Try
        If sRef = "" Then
            sRef = "Help"
        End If

        ' sender.Name is also late bound, but it sits outside the Try.
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sRef, Nothing)

    End Sub

    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        Dim ChildCont As System.Windows.Forms.Control

        ' Depth first: nested children are wired before their container. The form itself gets no
        ' handler, only its descendants.
        For Each ChildCont In ParentCont.Controls
            If ChildCont.Controls.Count > 0 Then
                ItterateControls(ChildCont)
            End If
            Try
                AddHandler ChildCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only controls present at load are wired, so tab pages and forms added later by the
        ' buttons get no hover help from here.
        ItterateControls(Me)
    End Sub

End Class
