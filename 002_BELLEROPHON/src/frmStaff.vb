' Shows a staff form with a tab control whose first tab stays fixed, while the New button opens a
' single embedded new/amend staff editor in an extra tab. bStaffNew tracks whether that editor tab
' has been added, so later clicks reselect it by its caption instead of creating another. On load
' the form is skinned and every nested control gets a hover handler that calls ShowHelp. Disposing
' the form clears bStaff on myMum.
Partial Public Class frmStaff
    Inherits System.Windows.Forms.Form
    Public bStaffNew As Boolean
    Public myMum As mySystemMenu
    Public MainForm As Form
    Public myDad As frmBellerophon
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        ' Paints a diagonal gradient from white to the standard colour, skipped when bRemote is
        ' set; On Error Resume Next ignores drawing failures.
        Dim brush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        If Not bRemote Then e.Graphics.FillRectangle(brush, Me.ClientRectangle)
        brush.Dispose()
    End Sub
    Public Sub New()
        MyBase.New()

        'This is required for the Windows Form Designer.
        InitializeComponent()

    End Sub

	Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		Skin(Me)
	End Sub
	Private Sub frmStaff_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        myMum.bStaff = False
	End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim dlg As New frmStaffNew
        Dim tp As TabPage
        If Not bStaffNew Then
            ' A form must stop being top-level before it can be placed inside a TabPage as a child
            ' control.
            dlg.TopLevel = False
            dlg.Dock = DockStyle.Fill
            dlg.Visible = True
            dlg.myDad = myDad
            dlg.MainForm = Me
            bStaffNew = True
            tp = New TabPage
            tp.Controls.Add(dlg)
            tp.ToolTipText = "Double click to close"
            tp.Text = "New/Amend Staff Member"
            tp.ImageIndex = 1
            tcStaff.TabPages.Add(tp)
            ' The new tab is the last one, so TabCount - 1 selects it.
            tcStaff.SelectedIndex = tcStaff.TabCount - 1
            dlg.FormStart()

        Else
            SelectTabPage(tcStaff, "New/Amend Staff Member")
        End If

    End Sub

    Private Sub tcStaff_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcStaff.DoubleClick
        ' Tab 0 is never closed; disposing any other selected tab removes it along with its
        ' embedded form.
        If tcStaff.SelectedIndex > 0 Then
            tcStaff.SelectedTab.Dispose()
        End If
    End Sub

    Private Sub Label1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        ' Toggles the button panel between collapsed (0) and its full 56-pixel height.
        If pBtns.Height > 0 Then
            pBtns.Height = 0
        Else
            pBtns.Height = 56
        End If
    End Sub
#Region "Help"
    '--------------------------------------------
    'Activate help if key is pressed
    '--------------------------------------------

    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strError As String
        Try
            ' Late-bound lookup of the control's text; a failed lookup or empty text falls back to
            ' "Help".
            strError = sender.text
        Catch ex As Exception
            strError = "Help"
        End Try
        If strError = "" Then strError = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, strError, Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each ctl As Control In ParentCont.Controls
            ' Recurses first so controls inside panels and tab pages also get the hover help
            ' handler.
            If ctl.Controls.Count > 0 Then ItterateControls(ctl)
            Try
                AddHandler ctl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ItterateControls(Me)
    End Sub
#End Region
End Class
