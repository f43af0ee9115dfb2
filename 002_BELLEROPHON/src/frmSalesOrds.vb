' Hosts sales screens as tabs inside one DevExpress tab control, at most one tab per screen. Each
' ribbon button, most after an access check, builds a child form, makes it a docked child control,
' links it back to this form and the application form, adds it to a new selected tab, starts it,
' and logs the opening into the child's Tag. A public flag per screen decides between creating
' that tab and reselecting the existing one by caption. Double-clicking the tab strip disposes the
' selected tab, and on load every control gets a hover handler that shows help.
Option Explicit On

Imports DevExpress.XtraTab
Imports System.Windows.Forms

Public Class frmSalesOrds


    ''' <summary>
    ''' Screen flags that the buttons read to decide between creating a tab and selecting the open
    ''' one; each button sets its own flag to True when it creates the tab.
    ''' </summary>
    Public bSalesView As Boolean
    Public bSalesLookup As Boolean
    Public bCustomers As Boolean
    Public bCustomerNew As Boolean
    Public bSalesNew As Boolean
    Public bSalesNew1 As Boolean
    Public bSalesOut As Boolean
    Public bPromoCodes As Boolean
    Public bSecCodes As Boolean

    ''' <summary>
    ''' myDad is handed to every child form and supplies the user id, access checks and logging;
    ''' myMum only has its bSalesMenu flag cleared on dispose.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon
    Public MainForm As System.Windows.Forms.Form

    Private Sub frmSalesOrds_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            ' The empty Catch swallows the NullReferenceException raised if myMum was never
            ' assigned.
            myMum.bSalesMenu = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bbiNewOrder_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiNewOrder.ItemClick
        Dim frmTmp As New frmSalesNew

        If Not bSalesNew Then
            ' TopLevel must be False before a form can sit inside the tab page as a control; Dock
            ' Fill sizes it to the page.
            frmTmp.TopLevel = False
            frmTmp.Dock = DockStyle.Fill
            frmTmp.myDad = Me.myDad
            frmTmp.Visible = True
            frmTmp.mymum = Me
            frmTmp.MainForm = Me
            bSalesNew = True
            Dim pg As New XtraTabPage
            pg.Controls.Add(frmTmp)
            pg.Text = "New/Amend Sales Orders"
            pg.ImageIndex = 0
            Me.xtcSalesOrders.TabPages.Add(pg)
            Me.xtcSalesOrders.SelectedTabPage = pg
            ' FormStart runs after the page is added and selected, so the child is already hosted
            ' when it starts.
            frmTmp.FormStart("")
            ' The result of LogUserScreen, given user id, active navigation group caption and tab
            ' caption, is kept in the child's Tag.
            frmTmp.Tag = s3GBCode.LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, pg.Text, myDad)
        Else
            ' The caption passed here must match pg.Text above exactly or the existing tab is not
            ' found.
            SelectNewTabPage(xtcSalesOrders, "New/Amend Sales Orders")
        End If
    End Sub

    Private Sub bbiCustomers_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCustomers.ItemClick
    End Sub

    Private Sub bbiSalesOutlets_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSalesOutlets.ItemClick
    End Sub

    Private Sub bbiPromoCodes_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPromoCodes.ItemClick
        ' When access is refused nothing happens: no tab is made and the flag stays False.
        If CanUserAccess(myDad, Me.Name, bbiPromoCodes.Name, myDad.UserId.ToString, True) Then
            Dim frmTmp As New frmPromoCodes

            If Not bPromoCodes Then
                frmTmp.TopLevel = False
                frmTmp.Dock = DockStyle.Fill
                frmTmp.Visible = True
                frmTmp.myDad = Me.myDad
                frmTmp.myMum = Me
                bPromoCodes = True
                Dim pg As New XtraTabPage
                pg.Controls.Add(frmTmp)
                pg.Text = "Promotional Codes"
                pg.ImageIndex = 3
                Me.xtcSalesOrders.TabPages.Add(pg)
                Me.xtcSalesOrders.SelectedTabPage = pg
                frmTmp.FormStart()
                frmTmp.Tag = s3GBCode.LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, pg.Text, myDad)
            Else
                SelectNewTabPage(xtcSalesOrders, "Promotional Codes")
            End If
        End If
    End Sub

    ''' <summary>
    ''' No Handles clause, so this runs only if wired elsewhere; it toggles the ribbon's visibility.
    ''' </summary>
    Private Sub lblFormText_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ribcSalesOrds.Visible = Not ribcSalesOrds.Visible
    End Sub

    Private Sub xtcSalesOrders_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles xtcSalesOrders.Click

    End Sub

    Private Sub xtcSalesOrders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles xtcSalesOrders.DoubleClick
        ' The count guard keeps SelectedTabPage from being Nothing; disposing the page also
        ' disposes the child form it holds.
        If xtcSalesOrders.TabPages.Count > 0 Then
            Me.xtcSalesOrders.SelectedTabPage.Dispose()
        End If
    End Sub

    Private Sub bbiSalesNew_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSalesNew.ItemClick
        If CanUserAccess(myDad, Me.Name, bbiSalesNew.Name, myDad.UserId.ToString, True) Then
            Dim frmTmp As New frmSalesOrdsNew

            ' Uses its own flag, separate from bSalesNew, so this tab and New/Amend can be open
            ' together.
            If Not bSalesNew1 Then
                frmTmp.TopLevel = False
                frmTmp.Dock = DockStyle.Fill
                frmTmp.Visible = True
                frmTmp.myDad = Me.myDad
                frmTmp.mymum = Me
                frmTmp.MainForm = Me
                bSalesNew1 = True
                Dim pg As New XtraTabPage
                pg.Controls.Add(frmTmp)
                pg.Text = "Sales New"
                pg.ImageIndex = 0
                Me.xtcSalesOrders.TabPages.Add(pg)
                Me.xtcSalesOrders.SelectedTabPage = pg
                frmTmp.FormStart("")
                frmTmp.Tag = s3GBCode.LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, pg.Text, myDad)
            Else
                SelectNewTabPage(xtcSalesOrders, "Sales New")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Uses late binding on sender, so a control without a usable Text falls to the Catch and an
    ''' empty Text is also replaced by "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sPrompt As String
        Try
            sPrompt = sender.text
        Catch
            sPrompt = "Help"
        End Try
        If sPrompt = "" Then sPrompt = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sPrompt, Nothing)
    End Sub

    ''' <summary>
    ''' Recurses depth first, so nested controls and their containers each get the hover handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim Cont As Control
        For Each Cont In ParentCont.Controls
            If (Cont.Controls.Count > 0) Then ItterateControls(Cont)
            Try
                AddHandler Cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Runs once at Load, so child forms added later by the buttons are not walked here.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    Private Sub bbiSecCodes_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSecCodes.ItemClick
        If CanUserAccess(myDad, Me.Name, bbiSecCodes.Name, myDad.UserId.ToString, True) Then
            Dim frmTmp As New frmSecCodes

            If Not bSecCodes Then
                frmTmp.TopLevel = False
                frmTmp.Dock = DockStyle.Fill
                frmTmp.Visible = True
                frmTmp.myDad = Me.myDad
                frmTmp.myMum = Me
                bSecCodes = True
                Dim pg As New XtraTabPage
                pg.Controls.Add(frmTmp)
                pg.Text = "Security Codes"
                pg.ImageIndex = 4
                Me.xtcSalesOrders.TabPages.Add(pg)
                Me.xtcSalesOrders.SelectedTabPage = pg
                ' This screen is started with FormLoad rather than FormStart.
                frmTmp.FormLoad()
                frmTmp.Tag = s3GBCode.LogUserScreen(myDad.UserId, myDad.nbcMain.ActiveGroup.Caption, pg.Text, myDad)
            Else
                SelectNewTabPage(xtcSalesOrders, "Security Codes")
            End If
        End If

    End Sub
End Class
