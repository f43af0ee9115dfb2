''' <summary>
''' A dispatch menu form that opens child forms as pages of the tcDispatchMain tab control. Each
''' button first asks CanUserAccess, then either builds a non-top-level child form docked into a new
''' tab and sets that form's Boolean flag, or, when the flag is already set, selects the existing
''' tab by its caption. Double-clicking the tab strip disposes the selected tab, except the first.
''' The background is filled with a gradient unless running remotely, and on load every control gets
''' a hover handler that shows help.
''' </summary>
Public Class myDispatchMenu
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each flag records that its tab has been opened; while it is True, the matching button only
    ''' selects the tab with that caption.
    ''' </summary>
    Public bManage As Boolean
    Public bSched As Boolean
    Public bAssignOrd As Boolean
    Public blGoodsIn As Boolean
    Public bFOCOLL As Boolean
    Public bDispNote As Boolean
    ''' <summary>
    ''' The main form, handed to every child as both myDad and mymum and supplying UserId for the
    ''' access checks.
    ''' </summary>
    Public myDad As frmBellerophon
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Errors while building or filling the brush are skipped, so a bad colour value cannot
        ' stop the form from painting.
        On Error Resume Next
        ' Runs from white to the standard colour held in s3GBCode, along the backward diagonal of
        ' the client area.
        Dim lineargradientbrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' In a remote session only the base background painted above is kept.
        If s3GBCode.bRemote = False Then e.Graphics.FillRectangle(lineargradientbrush, Me.ClientRectangle)
        lineargradientbrush.Dispose()
    End Sub
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Despite its name this handles Load, not Activated, and applies the shared skin.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    Private Sub btnManageRoutes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManageRoutes.Click
        ' The check is keyed on this form's name and the clicked control's name; a False result
        ' leaves the tabs untouched.
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then
            Exit Sub
        End If
        ' The child is created before the flag is tested, so when the tab already exists this
        ' instance is never shown.
        Dim newFrmBlank As New frmManageRoutes
        If Not bManage = True Then
            With newFrmBlank
                .TopLevel = False
                .Dock = DockStyle.Fill
                .Visible = True
                .myDad = myDad
                .mymum = myDad
                .MainForm = Me
            End With
            bManage = True
            Dim tp As New TabPage
            tp.Controls.Add(newFrmBlank)
            tp.ToolTipText = "Double click to close"
            tp.Text = "Manage Routes"
            tp.ImageIndex = 1
            tcDispatchMain.TabPages.Add(tp)
            ' The new page is the last one, so TabCount - 1 brings it to the front.
            tcDispatchMain.SelectedIndex = tcDispatchMain.TabCount - 1
        Else
            ' SelectTabPage looks the page up by caption, so this text must match tp.Text above.
            SelectTabPage(tcDispatchMain, "Manage Routes")
        End If
    End Sub

    Private Sub tcDispatchMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcDispatchMain.DoubleClick
        ' Index 0 is never closed; disposing the page removes it from the tab control and disposes
        ' the hosted form with it.
        If tcDispatchMain.SelectedIndex > 0 Then tcDispatchMain.SelectedTab.Dispose()
    End Sub

    Private Sub btnRouteSched_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRouteSched.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then
            Exit Sub
        End If
        Dim newFrmBlank As New frmDispSched
        If Not bSched = True Then
            With newFrmBlank
                .TopLevel = False
                .Dock = DockStyle.Fill
                .Visible = True
                .myDad = myDad
                .mymum = myDad
                .MainForm = Me
            End With
            bSched = True
            Dim tp As New TabPage
            tp.Controls.Add(newFrmBlank)
            tp.ToolTipText = "Double click to close"
            tp.Text = "Route Schedules"
            tp.ImageIndex = 2
            tcDispatchMain.TabPages.Add(tp)
            tcDispatchMain.SelectedIndex = tcDispatchMain.TabCount - 1
            ' FormStart runs only after the form is parented in the tab and the tab is selected.
            newFrmBlank.FormStart()
        Else
            SelectTabPage(tcDispatchMain, "Route Schedules")
        End If
    End Sub

    Private Sub btnAssignOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignOrders.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then
            Exit Sub
        End If
        Dim newFrmBlank As New frmAssignOrders
        If Not bAssignOrd = True Then
            With newFrmBlank
                .TopLevel = False
                .Dock = DockStyle.Fill
                .Visible = True
                .myDad = myDad
                .mymum = myDad
                .MainForm = Me
            End With
            bAssignOrd = True
            Dim tp As New TabPage
            tp.Controls.Add(newFrmBlank)
            tp.ToolTipText = "Double click to close"
            tp.Text = "Assign Orders to Routes"
            tp.ImageIndex = 0
            tcDispatchMain.TabPages.Add(tp)
            tcDispatchMain.SelectedIndex = tcDispatchMain.TabCount - 1
        Else
            SelectTabPage(tcDispatchMain, "Assign Orders to Routes")
        End If
    End Sub

    Private Sub bGoodsIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bGoodsIn.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then
            Exit Sub
        End If
        Dim newFrmBlank As New frmGoodsIn
        If Not blGoodsIn = True Then
            With newFrmBlank
                .TopLevel = False
                .Dock = DockStyle.Fill
                .Visible = True
                .myDad = myDad
                ' Unlike most of the other children, Goods In gets no MainForm reference.
                .mymum = myDad
            End With
            blGoodsIn = True
            Dim tp As New TabPage
            tp.Controls.Add(newFrmBlank)
            tp.ToolTipText = "Double click to close"
            tp.Text = "Goods In"
            tp.ImageIndex = 3
            ' The refresh click runs before the page is added, and frmStart runs after it is added
            ' but before it is selected.
            newFrmBlank.btnRefresh.PerformClick()
            tcDispatchMain.TabPages.Add(tp)
            newFrmBlank.frmStart()
            tcDispatchMain.SelectedIndex = tcDispatchMain.TabCount - 1
        Else
            SelectTabPage(tcDispatchMain, "Goods In")
        End If
    End Sub


    ''' <summary>
    ''' Double-clicking the label toggles Panel1 between collapsed (0) and 56 pixels high.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        If Panel1.Height > 0 Then
            Panel1.Height = 0
        Else
            Panel1.Height = 56

        End If
    End Sub

    Private Sub btBoxColl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBoxColl.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then
            Exit Sub
        End If
        Dim newFrmBlank As New frmFOCOLL
        If Not bFOCOLL = True Then
            With newFrmBlank
                .TopLevel = False
                .Dock = DockStyle.Fill
                .Visible = True
                .myDad = myDad
                ' Box Collation, like Goods In, is given no MainForm reference.
                .mymum = myDad
            End With
            bFOCOLL = True
            Dim tp As TabPage = New TabPage
            tp.Controls.Add(newFrmBlank)
            tp.ToolTipText = "Double click to close"
            tp.Text = "Box Collation"
            tp.ImageIndex = 4
            tcDispatchMain.TabPages.Add(tp)
            tcDispatchMain.SelectedIndex = tcDispatchMain.TabCount - 1
        Else
            SelectTabPage(tcDispatchMain, "Box Collation")
        End If
    End Sub

    Private Sub btDispNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDispNotes.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then
            Exit Sub
        End If
        Dim newFrmBlank As New frmDispNotes
        If Not bDispNote = True Then
            With newFrmBlank
                .TopLevel = False
                .Dock = DockStyle.Fill
                .Visible = True
                .myDad = myDad
                .mymum = myDad
                .MainForm = Me
            End With
            bDispNote = True
            Dim tp As New TabPage
            tp.Controls.Add(newFrmBlank)
            tp.ToolTipText = "Double click to close"
            tp.Text = "Deliveries/To Follows and Collection Notes"
            ' This page shares image index 3 with Goods In.
            tp.ImageIndex = 3
            tcDispatchMain.TabPages.Add(tp)
            tcDispatchMain.SelectedIndex = tcDispatchMain.TabCount - 1
            ' As with Route Schedules, start-up work runs once the page is in place and selected.
            newFrmBlank.FormStart()
        Else
            SelectTabPage(tcDispatchMain, "Deliveries/To Follows and Collection Notes")
        End If
    End Sub

    Private Sub Label1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

#Region " Form Help message "

    ''' <summary>
    ''' Hover handler that passes the control's caption as the help topic; if reading Text throws or
    ''' gives an empty string, "Help" is used instead.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myControl As String
        Try
            myControl = sender.text
        Catch ex As Exception
            myControl = "Help"
        End Try
        If myControl = "" Then
            myControl = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, myControl, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, so nested controls are wired before their container, and
    ''' every level, containers included, gets the hover handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each cont As Control In ParentCont.Controls
            If cont.Controls.Count > 0 Then
                ItterateControls(cont)
            End If
            Try
                AddHandler cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' A second Load handler, so help wiring happens once each time the form loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

#End Region

End Class
