''' <summary>
''' Hosts several sales screens as child forms inside tabs of tcSalesOrders. Each button handler
''' opens its screen only while that screen's public flag is False. It makes the form non-top-level,
''' docks it to fill a new TabPage, passes myDad (and sometimes this form), sets the flag, adds and
''' selects the tab, and only then calls FormStart. If the flag is already set, most handlers
''' reselect the existing tab by title or by hosted form type. On load, every child control gets a
''' hover handler that opens help, and disposal clears a flag on myMum.
''' </summary>
Public Class frmSalesOrders
    Public bSalesView As Boolean
    Public bSalesLookup As Boolean
    Public bCustomers As Boolean
    Public bCustomerNew As Boolean
    Public bSalesNew As Boolean
    Public bSalesOut As Boolean
	Public bPromoCodes As Boolean
    Public myMum As frmBellerophon
    Public MainForm As System.Windows.Forms.Form
	Public myDad As frmBellerophon

    ''' <summary>
    ''' Fills the client area with a diagonal gradient from white to the stdCRed/stdCGreen/stdCBlue
    ''' colour, but only when bRemote is False. Because of On Error Resume Next, a failure while
    ''' building the brush or filling leaves just the base background.
    ''' </summary>
    Protected Overloads Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        On Error Resume Next
		Dim myBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)

        If Not bRemote Then e.Graphics.FillRectangle(myBrush, Me.ClientRectangle)
        myBrush.Dispose()
    End Sub

	''' <summary>
	''' Despite its name this runs on Load, not Activated, so Skin is applied once when the form
	''' first loads.
	''' </summary>
	Private Sub frmSalesOrders_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Skin(Me)
	End Sub

    ''' <summary>
    ''' Tells myMum that the sales menu is gone. The empty Catch swallows the error if myMum was
    ''' never set.
    ''' </summary>
    Private Sub frmSalesOrders_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bSalesMenu = False
        Catch ex As Exception
        End Try
    End Sub

	''' <summary>
	''' Opens the View Orders tab once. Unlike the other buttons, a second click while bSalesView is
	''' True neither opens nor selects anything.
	''' </summary>
	Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
		Dim frm As New frmSalesView
		Dim newTabPage As TabPage

		If Not bSalesView Then
			frm.TopLevel = False
			frm.Dock = System.Windows.Forms.DockStyle.Fill
			frm.Visible = True
            frm.myDad = Me.myDad
            ' Both mymum and MainForm point at this tabbed form, so the child's MainForm is this
            ' form rather than the application window.
            frm.mymum = Me
            frm.MainForm = Me
            bSalesView = True
			newTabPage = New TabPage()
			newTabPage.Controls.Add(frm)
			newTabPage.ToolTipText = "Double click to close"
            newTabPage.Text = "View Orders"
            newTabPage.ImageIndex = 1
			Me.tcSalesOrders.TabPages.Add(newTabPage)
			Me.tcSalesOrders.SelectedIndex = Me.tcSalesOrders.TabCount - 1
			frm.FormStart()
		End If

	End Sub

	''' <summary>
	''' Double-clicking the tab strip disposes the selected page and the form inside it. The first
	''' tab is excluded, so it cannot be closed this way. None of the b* flags are reset here.
	''' </summary>
	Private Sub tcSalesOrders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcSalesOrders.DoubleClick
		If Me.tcSalesOrders.SelectedIndex > 0 Then Me.tcSalesOrders.SelectedTab.Dispose()
	End Sub

	Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
		Dim frm As New frmSalesLookup
		Dim newTabPage As TabPage
		If Not bSalesLookup Then
			frm.TopLevel = False
			frm.Dock = System.Windows.Forms.DockStyle.Fill
			frm.Visible = True
            frm.myDad = Me.myDad
            frm.mymum = Me
            frm.MainForm = Me
            bSalesLookup = True
			newTabPage = New TabPage()
			newTabPage.Controls.Add(frm)
			newTabPage.ToolTipText = "Double click to close"
            newTabPage.Text = "Lookup Management"
            newTabPage.ImageIndex = 2
			Me.tcSalesOrders.TabPages.Add(newTabPage)
			Me.tcSalesOrders.SelectedIndex = Me.tcSalesOrders.TabCount - 1
			frm.FormStart()
		Else
			' The tab is found by its title, so this string must match the Text set above.
			SelectTabPage(tcSalesOrders, "Lookup Management")
		End If

	End Sub

	Private Sub btnCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomer.Click
		Dim frm As New frmCustomers
		Dim newTabPage As TabPage
		If Not bCustomers Then
			frm.TopLevel = False
			frm.Dock = System.Windows.Forms.DockStyle.Fill
			frm.Visible = True
            frm.myDad = Me.myDad
            frm.mymum = Me
            frm.MainForm = Me
			bCustomers = True
			newTabPage = New TabPage()
			newTabPage.Controls.Add(frm)
			newTabPage.ToolTipText = "Double click to close"
            newTabPage.Text = "Customers"
            newTabPage.ImageIndex = 3
			Me.tcSalesOrders.TabPages.Add(newTabPage)
			Me.tcSalesOrders.SelectedIndex = Me.tcSalesOrders.TabCount - 1
			frm.FormStart()
		Else
			' Both customers screens use the title "Customers", so the tab is located by form type
			' instead.
			SelectTabOf(GetType(frmCustomers))
		End If
	End Sub

	Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
		Dim frm As New frmSalesNew
		Dim newTabPage As TabPage
		If Not bSalesNew Then
			frm.TopLevel = False
			frm.Dock = System.Windows.Forms.DockStyle.Fill
			frm.Visible = True
            frm.myDad = Me.myDad
            frm.MainForm = Me
            bSalesNew = True
			newTabPage = New TabPage()
			newTabPage.Controls.Add(frm)
			newTabPage.ToolTipText = "Double click to close"
            newTabPage.Text = "New/Amend Order"
            newTabPage.ImageIndex = 4
			Me.tcSalesOrders.TabPages.Add(newTabPage)
			Me.tcSalesOrders.SelectedIndex = Me.tcSalesOrders.TabCount - 1
			' frmSalesNew's FormStart takes a string; an empty one is passed when the tab is first
			' opened.
			frm.FormStart("")
		Else
			SelectTabPage(tcSalesOrders, "New/Amend Order")
		End If

	End Sub

	''' <summary>
	''' Toggles Panel1 between collapsed (height 0) and 56 pixels.
	''' </summary>
	Private Sub Label1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
		If Panel1.Height > 0 Then
			Panel1.Height = 0
		Else
			Panel1.Height = 56
		End If
	End Sub

	''' <summary>
	''' Each tick nudges MainForm 10 pixels up and left, then back, before a counting loop runs. The
	''' timer turns itself off on a tick that falls in second 25 of the clock.
	''' </summary>
	Private Sub tShake_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tShake.Tick
		Dim i As Integer = 0
		Dim iLoop1 As Integer

		If Format(Now(), "ss") = "25" Then tShake.Enabled = False
		With MainForm
			.Left = .Left - 10
			.Top = .Top - 10
			.Left = .Left + 10
			.Top = .Top + 10
			For iLoop1 = 1 To 100000
				i = i + 1
			Next
		End With
	End Sub

	Private Sub btnNew_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnNew.MouseClick
	End Sub

	''' <summary>
	''' A right-button press on btnNew starts tShake only if it happens during second 20. For
	''' example, a press at 20 seconds past the minute shakes until a tick lands at second 25, about
	''' five seconds later, depending on the timer interval.
	''' </summary>
	Private Sub btnNew_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnNew.MouseDown
		If e.Button = Windows.Forms.MouseButtons.Right Then
            If Format(Now(), "ss") = "20" Then tShake.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' CanUserAccess is given this form's name, the clicked button's name and the user id. If it
    ''' denies access, nothing opens or reselects. This child receives only myDad.
    ''' </summary>
    Private Sub btnSalesOutlets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalesOutlets.Click
        If CanUserAccess(Me.myDad, Me.Name, sender.name, Me.myDad.UserId.ToString, False) Then
            Dim frm As New frmSalesOutlets
            Dim newTabPage As TabPage
            If Not bSalesOut Then
                frm.TopLevel = False
                frm.Dock = System.Windows.Forms.DockStyle.Fill
                frm.Visible = True
                frm.myDad = Me.myDad
                bSalesOut = True
                newTabPage = New TabPage()
                newTabPage.Controls.Add(frm)
                newTabPage.ToolTipText = "Double click to close"
                newTabPage.Text = "Sales Outlets"
                newTabPage.ImageIndex = 3
                Me.tcSalesOrders.TabPages.Add(newTabPage)
                Me.tcSalesOrders.SelectedIndex = Me.tcSalesOrders.TabCount - 1
                frm.FormStart()
            Else
                SelectTabPage(tcSalesOrders, "Sales Outlets")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the second customers screen under the same "Customers" title and image index as
    ''' btnCustomer's tab, guarded by its own flag bCustomerNew.
    ''' </summary>
    Private Sub btnCusts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCusts.Click
        If CanUserAccess(Me.myDad, Me.Name, sender.name, Me.myDad.UserId.ToString, False) Then
            Dim frm As New frmCusts
            Dim newTabPage As TabPage
            If Not bCustomerNew Then
                frm.TopLevel = False
                frm.Dock = System.Windows.Forms.DockStyle.Fill
                frm.Visible = True
                frm.myDad = Me.myDad
                frm.MainForm = Me
                bCustomerNew = True
                newTabPage = New TabPage()
                newTabPage.Controls.Add(frm)
                newTabPage.ToolTipText = "Double click to close"
                newTabPage.Text = "Customers"
                newTabPage.ImageIndex = 3
                Me.tcSalesOrders.TabPages.Add(newTabPage)
                Me.tcSalesOrders.SelectedIndex = Me.tcSalesOrders.TabCount - 1
                frm.FormStart()
            Else
                SelectTabOf(GetType(frmCusts))
            End If
        End If
    End Sub

	''' <summary>
	''' Same access gate as the other restricted buttons; the promotional codes form receives only
	''' myDad.
	''' </summary>
	Private Sub btnPromoCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPromoCodes.Click
		'Promotions
		If CanUserAccess(Me.myDad, Me.Name, sender.name, Me.myDad.UserId.ToString, False) Then
			Dim frm As New frmPromoCodes
			Dim newTabPage As TabPage
			If Not bPromoCodes Then
				frm.TopLevel = False
				frm.Dock = System.Windows.Forms.DockStyle.Fill
				frm.Visible = True
                frm.myDad = Me.myDad
                bPromoCodes = True
				newTabPage = New TabPage()
				newTabPage.Controls.Add(frm)
				newTabPage.ToolTipText = "Double click to close"
                newTabPage.Text = "Promotional Codes"
                newTabPage.ImageIndex = 2
				Me.tcSalesOrders.TabPages.Add(newTabPage)
				Me.tcSalesOrders.SelectedIndex = Me.tcSalesOrders.TabCount - 1
				frm.FormStart()
			Else
				SelectTabPage(tcSalesOrders, "Promotional Codes")
			End If
		End If
	End Sub

    ''' <summary>
    ''' Uses the hovered control's Text as the help title, falling back to "Help" when Text is empty
    ''' or reading it throws. sender is a plain Object, so .text and .Name are resolved late at run
    ''' time.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sHelpStr As String
        Try
            sHelpStr = sender.text
        Catch ex As Exception
            sHelpStr = "Help"
        End Try
        If sHelpStr = "" Then sHelpStr = "Help"
        ShowHelp(Me.Name, sender.Name, Me.myDad, sHelpStr, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, attaching DoHelp to each descendant after visiting its
    ''' children. The control passed in at the top level gets no handler itself. Calling this twice
    ''' would attach DoHelp twice to each control.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim tCont As Control
        For Each tCont In ParentCont.Controls()
            If tCont.Controls.Count > 0 Then ItterateControls(tCont)
            Try
                AddHandler tCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next

    End Sub
    ''' <summary>
    ''' A second Load handler alongside the one that applies Skin; it wires hover help across every
    ''' control on the form.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ItterateControls(Me)
    End Sub

    ' Both customers screens' tabs are titled "Customers", so each is found by the form it holds.
    Private Sub SelectTabOf(ByVal formType As Type)
        ' Only the first control of each page is tested, which is where the button handlers place
        ' the hosted form. The loop stops at the first match; if none matches, the selection is
        ' left unchanged.
        For Each tp As TabPage In tcSalesOrders.TabPages
            If tp.Controls.Count > 0 AndAlso formType.IsInstanceOfType(tp.Controls(0)) Then
                tcSalesOrders.SelectedTab = tp
                Exit For
            End If
        Next
    End Sub

End Class
