''' <summary>
''' Hosts a tab control in which each permitted button opens a child form embedded as a tab page.
''' Every button handler first asks CanUserAccess, using this form's name and the clicked button's
''' name, then checks its Boolean flag. If no tab of that kind is open, it builds the tab, sets the
''' flag and selects the tab. If one is open, it reselects the existing tab by its caption.
''' Double-clicking the tab strip disposes the selected tab, except the first one, and disposing
''' this form clears bSystemMenu on myMum.
''' </summary>
Public Class mySystemMenu
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' myDad is handed to every child form and supplies the user id for permission checks and the
    ''' database connection. The b flags, one per kind of tab, are the only thing the handlers check
    ''' to decide between creating a tab and reselecting one.
    ''' </summary>
    Public myDad As frmBellerophon, myMum As frmBellerophon, bUser As Boolean, bStaff As Boolean, bSysAlerts As Boolean, bSecurity As Boolean
    Public bPOManagement1 As Boolean, bReports As Boolean, bUserSec As Boolean, bLUMaint As Boolean, bTMaint As Boolean, bCRMEvents As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The base background is painted first, and the gradient is then drawn over it. The gradient
    ''' runs from white to the stdCRed/stdCGreen/stdCBlue colour across the client rectangle, and
    ''' the fill is skipped when bRemote is set. On Error Resume Next makes any failure while
    ''' drawing silently ignored.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        Dim myBrush As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, _
         Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        If Not bRemote Then e.Graphics.FillRectangle(myBrush, Me.ClientRectangle)

        myBrush.Dispose()
    End Sub

    ''' <summary>
    ''' The Try block discards the exception raised when myMum was never assigned, so disposal still
    ''' completes.
    ''' </summary>
    Private Sub mySystemMenu_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            myMum.bSystemMenu = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name this handles Load, not Activated, so Skin is applied once when the form
    ''' first loads.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    ''' <summary>
    ''' A new frmStaff is built on every permitted click but is only used when no Staff tab is open.
    ''' </summary>
    Private Sub btnStaff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStaff.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            Dim f As New frmStaff
            If Not bStaff Then
                ' TopLevel must be False before the form is added to a TabPage, because WinForms
                ' refuses to add a top-level form as a child control.
                f.TopLevel = False
                f.Dock = DockStyle.Fill
                f.Visible = True
                f.myDad = myDad
                f.myMum = Me
                f.MainForm = Me
                bStaff = True
                Dim tp As New TabPage
                tp.Controls.Add(f)
                tp.ToolTipText = "Double click to close"
                tp.Text = "Staff"
                tp.ImageIndex = 1
                tcSystemMain.TabPages.Add(tp)
                ' TabPages.Add appends, so TabCount - 1 is the page just added and selecting it
                ' brings it to the front.
                tcSystemMain.SelectedIndex = tcSystemMain.TabCount - 1
            Else
                ' The text passed here must match tp.Text exactly, or the open tab is not found by
                ' its caption.
                SelectTabPage(tcSystemMain, "Staff")
            End If
        End If
    End Sub

    Private Sub tcSystemMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcSystemMain.DoubleClick
        ' A SelectedIndex of 0 leaves the first tab permanently open, and -1, meaning no
        ' selection, also exits so SelectedTab is never Nothing here.
        If tcSystemMain.SelectedIndex <= 0 Then Exit Sub
        ' Disposing the TabPage removes it from the control and disposes the embedded form with
        ' it.
        tcSystemMain.SelectedTab.Dispose()
    End Sub

    Private Sub btnUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUser.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            Dim f As New frmUsers
            If Not bUser Then
                f.TopLevel = False
                f.Dock = DockStyle.Fill
                f.Visible = True
                f.myDad = myDad
                f.myMum = Me
                f.MainForm = Me
                bUser = True
                Dim tp As New TabPage
                tp.Controls.Add(f)
                tp.ToolTipText = "Double click to close"
                tp.Text = "Users"
                tp.ImageIndex = 2
                tcSystemMain.TabPages.Add(tp)
                tcSystemMain.SelectedIndex = tcSystemMain.TabCount - 1
            Else
                SelectTabPage(tcSystemMain, "Users")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike Staff and Users, this tab sets no myMum on the child, and FormStart runs only after
    ''' the form is parented and its tab selected.
    ''' </summary>
    Private Sub btnSysAlerts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSysAlerts.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            Dim f As New frmSystemAlerts
            If Not bSysAlerts Then
                f.TopLevel = False
                f.Dock = DockStyle.Fill
                f.Visible = True
                f.myDad = myDad
                f.MainForm = Me
                bSysAlerts = True
                Dim tp As New TabPage
                tp.Controls.Add(f)
                tp.ToolTipText = "Double click to close"
                tp.Text = "System Alerts"
                tp.ImageIndex = 3
                tcSystemMain.TabPages.Add(tp)
                tcSystemMain.SelectedIndex = tcSystemMain.TabCount - 1
                f.FormStart()
            Else
                SelectTabPage(tcSystemMain, "System Alerts")
            End If
        End If
    End Sub

    Private Sub btSecurity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSecurity.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            Dim f As New frmSECURITY
            If Not bSecurity Then
                f.TopLevel = False
                f.Dock = DockStyle.Fill
                f.Visible = True
                f.myDad = myDad
                f.myMum = Me
                bSecurity = True
                Dim tp As New TabPage
                tp.Controls.Add(f)
                tp.ToolTipText = "Double click to close"
                tp.Text = "System Security"
                tp.ImageIndex = 4
                tcSystemMain.TabPages.Add(tp)
                tcSystemMain.SelectedIndex = tcSystemMain.TabCount - 1
                f.FormStart()
            Else
                SelectTabPage(tcSystemMain, "System Security")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the label toggles the button panel between collapsed (0) and 56 pixels high.
    ''' </summary>
    Private Sub Label1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        If pButts.Height > 0 Then pButts.Height = 0 Else pButts.Height = 56
    End Sub

    Private Sub btnManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManage.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            Dim f As New frmPOManagement
            If Not bPOManagement1 Then
                f.TopLevel = False
                f.Dock = DockStyle.Fill
                f.Visible = True
                f.myDad = myDad
                ' This child form exposes its back-reference as MainForm1 rather than MainForm.
                f.MainForm1 = Me
                bPOManagement1 = True
                Dim tp As New TabPage
                tp.Controls.Add(f)
                tp.ToolTipText = "Double click to close"
                tp.Text = "Purchase Management"
                tp.ImageIndex = 5
                tcSystemMain.TabPages.Add(tp)
                tcSystemMain.SelectedIndex = tcSystemMain.TabCount - 1
                f.FormStart()
            Else
                SelectTabPage(tcSystemMain, "Purchase Management")
            End If
        End If
    End Sub

    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            ' The report form gets only myDad, with no reference back to this menu.
            Dim f As New frmReportStore
            If Not bReports Then
                f.TopLevel = False
                f.Dock = DockStyle.Fill
                f.Visible = True
                f.myDad = myDad
                bReports = True
                Dim tp As New TabPage
                tp.Controls.Add(f)
                tp.ToolTipText = "Double click to close"
                tp.Text = "Report Store"
                tp.ImageIndex = 6
                tcSystemMain.TabPages.Add(tp)
                tcSystemMain.SelectedIndex = tcSystemMain.TabCount - 1
                f.FormStart()
            Else
                SelectTabPage(tcSystemMain, "Report Store")
            End If
        End If
    End Sub

    Private Sub btnUserSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserSec.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            Dim f As New frmUserSecurity
            If Not bUserSec Then
                f.TopLevel = False
                f.Dock = DockStyle.Fill
                f.Visible = True
                f.myDad = myDad
                bUserSec = True
                Dim tp As New TabPage
                tp.Controls.Add(f)
                tp.ToolTipText = "Double click to close"
                tp.Text = "User & Group Security"
                ' The image index 4 is shared with the System Security tab, so both show the same
                ' icon.
                tp.ImageIndex = 4
                tcSystemMain.TabPages.Add(tp)
                tcSystemMain.SelectedIndex = tcSystemMain.TabCount - 1
                f.FormStart()
            Else
                SelectTabPage(tcSystemMain, "User & Group Security")
            End If
        End If
    End Sub

    Private Sub btnLUMaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUMaint.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            Dim f As New frmLUMaint
            If Not bLUMaint Then
                f.TopLevel = False
                f.Dock = DockStyle.Fill
                f.Visible = True
                f.myDad = myDad
                bLUMaint = True
                Dim tp As New TabPage
                tp.Controls.Add(f)
                tp.ToolTipText = "Double click to close"
                tp.Text = "LookUp Maintenance"
                tp.ImageIndex = 5
                tcSystemMain.TabPages.Add(tp)
                tcSystemMain.SelectedIndex = tcSystemMain.TabCount - 1
                f.FormStart()
            Else
                SelectTabPage(tcSystemMain, "LookUp Maintenance")
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler is wired to btnTaskMaint even though its name says Button1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaskMaint.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            Dim f As New frmNewTask
            If Not bTMaint Then
                f.TopLevel = False
                f.Dock = DockStyle.Fill
                f.Visible = True
                f.myDad = myDad
                bTMaint = True
                Dim tp As New TabPage
                tp.Controls.Add(f)
                tp.ToolTipText = "Double click to close"
                tp.Text = "CRM Task Admin"
                tp.ImageIndex = 5
                tcSystemMain.TabPages.Add(tp)
                tcSystemMain.SelectedIndex = tcSystemMain.TabCount - 1
                ' The task form is put into add mode, with the find button and edit text box
                ' hidden and the edit text cleared.
                f.action = "add"
                f.btnTaskFind.Visible = False
                f.txtTaskEdit.Visible = False
                f.txtTaskEdit.Text = ""
                ' The job roles are read from agJobRoles in sJobRole order through myDad's open
                ' connection, to fill the roles list box.
                Dim sql As String = "Select * from agJobRoles Order by sJobRole", rsTmp As New ADODB.Recordset
                rsTmp.ActiveConnection = myDad.myConnection
                rsTmp.Open(sql)
                f.lsbRoles.Items.Clear()
                ' Checking EOF first leaves the list empty for an empty table, without calling
                ' MoveFirst on it.
                If Not rsTmp.EOF Then
                    rsTmp.MoveFirst()
                    While Not rsTmp.EOF
                        f.lsbRoles.Items.Add(rsTmp.Fields("sJobRole").Value)
                        rsTmp.MoveNext()
                    End While
                End If
                rsTmp.Close()

                f.splitPage(False)
                ' This second check uses CanUserAccessNew with the task form's own name and
                ' SimpleButton7's name, so the button's visibility depends on a separate
                ' permission from the one that opened the tab.
                If CanUserAccessNew(myDad, f.Name, f.SimpleButton7.Name, myDad.UserId.ToString, False) Then
                    f.SimpleButton7.Visible = True
                Else
                    f.SimpleButton7.Visible = False
                End If
            Else
                SelectTabPage(tcSystemMain, "CRM Task Admin")
            End If
        End If
    End Sub

    Private Sub btnCRMEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCRMEvents.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            Dim f As New frmEvents
            If Not bCRMEvents Then
                f.TopLevel = False
                f.Dock = DockStyle.Fill
                f.Visible = True
                f.myDad = myDad
                ' frmInit runs before the form is placed in its tab, and loadGrid is called with
                ' an empty string once the tab is added and selected.
                f.frmInit()
                bCRMEvents = True
                Dim tp As New TabPage
                tp.Controls.Add(f)
                tp.ToolTipText = "Double click to close"
                tp.Text = "CRM Events"
                tp.ImageIndex = 5
                tcSystemMain.TabPages.Add(tp)
                tcSystemMain.SelectedIndex = tcSystemMain.TabCount - 1
                f.loadGrid("")
            Else
                SelectTabPage(tcSystemMain, "CRM Events")
            End If
        End If
    End Sub
End Class
