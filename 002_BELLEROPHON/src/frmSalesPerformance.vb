' Form that paints its background as a diagonal gradient from white to a colour built from
' stdCRed, stdCGreen and stdCBlue, and applies Skin when it loads. On load it also walks every
' nested control and wires a MouseHover handler, so hovering over a control calls ShowHelp with
' the form name, the control name, myDad and a help title.
Partial Public Class frmSalesPerformance
    Inherits System.Windows.Forms.Form
    Public myDad As frmBellerophon


#Region " Windows Form Designer generated code "

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Any error while building or filling the brush is skipped, so painting continues with
        ' only the base background.
        On Error Resume Next
        Dim LBrush As Drawing2D.LinearGradientBrush
        LBrush = New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(LBrush, Me.ClientRectangle)
        LBrush.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
#End Region

    ''' <summary>
    ''' Despite its name, this handles Load, not Activated.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    Private Sub pMain_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pMain.Paint

    End Sub

#Region "Help"
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Load The Help for This Control
        Dim ctlHelp As String
        Try
            ' sender is late-bound, so a sender with no text member throws here and falls back to
            ' "Help".
            ctlHelp = sender.text
        Catch ex As Exception
            ctlHelp = "Help"
        End Try
        If ctlHelp = "" Then ctlHelp = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, ctlHelp, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each itter As Control In ParentCont.Controls
            ' assign event here
            If itter.Controls.Count > 0 Then ItterateControls(itter)
            Try
                AddHandler itter.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ItterateControls(Me)
    End Sub
#End Region
End Class
