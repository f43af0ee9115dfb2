''' <summary>
''' Sets up the purchasing window: it paints a gradient background, applies the skin on load and
''' attaches a hover help handler to every control, nested ones included. Double-clicking a tab
''' after the first closes it, and double-clicking Label1 shows or hides Panel1. When the form is
''' disposed, it clears bPurchMenu on the form held in myMum, while hover help goes through the form
''' held in myDad.
''' </summary>
Public Class frmPurchasing
    Public bNewPO As Boolean
    Public bPOAuth As Boolean
    Public bPOMy As Boolean
    Public bPOAll As Boolean
    Public bPOManagement As Boolean
    Public bSuppliers As Boolean
    Public bPOCollation As Boolean
    Public bPOCollation1 As Boolean
    Public bPOCostCentre As Boolean
    Public myMum As frmBellerophon

    Public MainForm As Form

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' With On Error Resume Next, a failing statement is skipped and painting carries on. For
        ' example, a colour value outside 0–255 makes FromArgb throw. The base background has
        ' already been painted by this point.
        On Error Resume Next

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'DEFINE AND CREATE THE BRUSH TO PAINT THE BACKGROUND   '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim b As New Drawing2D.LinearGradientBrush( _
            Me.ClientRectangle, _
            Color.White, _
            Color.FromArgb(stdCRed, stdCGreen, stdCBlue), _
            Drawing2D.LinearGradientMode.BackwardDiagonal)

        ''''''''''''''''''''''''''''''''''
        'PAINT THE BACKGROUND OF THE FORM'
        ''''''''''''''''''''''''''''''''''
        If bRemote = False Then e.Graphics.FillRectangle(b, Me.ClientRectangle)

        ''''''''''''''''''''''''''''''''''''
        'DISPOSES THE BRUSH OBJECT CREATED'
        ''''''''''''''''''''''''''''''''''''
        b.Dispose()

    End Sub
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Despite its name, this handles Load rather than Activated, so Skin runs once when the form
    ''' loads, alongside frmGen_Load.
    ''' </summary>
    Private Sub frmPurchasing_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
    Private Sub frmPurchasing_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            ' The empty Catch means disposal never throws, even when myMum was never assigned.
            myMum.bPurchMenu = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click

    End Sub
    Private Sub tcPurchasing_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcPurchasing.DoubleClick
        ' Index 0 is excluded, so the first tab can never be closed. Disposing the selected tab
        ' removes it from tcPurchasing.
        If tcPurchasing.SelectedIndex > 0 Then
            tcPurchasing.SelectedTab.Dispose()
        End If
    End Sub
    Private Sub btnAuthorise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuthorise.Click

    End Sub
    Private Sub btnMyPOs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMyPOs.Click

    End Sub
    Private Sub tcPurchasing_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcPurchasing.SelectedIndexChanged

    End Sub
    Private Sub btnManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManage.Click

    End Sub
    Private Sub btnAllPOs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllPOs.Click

    End Sub
    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click

    End Sub
    Private Sub btPOCollation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPOCollation.Click

    End Sub
    Private Sub btnCustomers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomers.Click

    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
    Private Sub Label1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        ' Any nonzero height, for example 30, collapses the panel to 0. A collapsed panel always
        ' reopens at exactly 56.
        If Panel1.Height > 0 Then
            Panel1.Height = 0
        Else
            Panel1.Height = 56
        End If
    End Sub
    Private Sub btnCostCentres_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCostCentres.Click

    End Sub

    Private Sub btPOCollationNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPOCollationNew.Click

    End Sub
    Public myDad As frmBellerophon
    ''' <summary>
    ''' sender is a late-bound Object, so .text and .Name are resolved at run time. The caption
    ''' falls back to "Help" when Text is empty or cannot be read.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim s As String
        Try
            s = sender.text
        Catch
            s = "Help"
        End Try
        If s = "" Then s = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, s, Nothing)
    End Sub
    ''' <summary>
    ''' The walk is depth-first: it recurses into a control's children before attaching the
    ''' control's own handler. Calling it again on the same controls would add a second handler, so
    ''' ShowHelp would run twice per hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim c As Control
        For Each c In ParentCont.Controls
            If c.Controls.Count > 0 Then ItterateControls(c)
            Try
                AddHandler c.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Only controls that exist at load time get hover help. Controls added later, such as new
    ''' tabs, do not get a handler.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
