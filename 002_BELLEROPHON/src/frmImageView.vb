' Shows a form with a diagonal gradient background that is skinned on load and closes when
' PictureBox2 is clicked. On load, every nested control gets a MouseHover handler that opens help
' keyed by form name, control name and control text.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmImageView
    Inherits System.Windows.Forms.Form
    Public myDad As frmBellerophon

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)

        MyBase.OnPaintBackground(e)

        ' Any drawing error is ignored, leaving only the base background already painted.
        On Error Resume Next

        Dim BGBrush As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)

        e.Graphics.FillRectangle(BGBrush, Me.ClientRectangle)

        BGBrush.Dispose()

    End Sub
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Skin(Me)

    End Sub
    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Me.Close()
    End Sub
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Ref As String

        Try
            ' Late binding lets any sender through; one without a Text property throws and falls
            ' back to "Help", as does empty text.
            Ref = sender.text
        Catch myEx As Exception
            Ref = "Help"
        End Try
        If Ref = "" Then Ref = "Help"

        ShowHelp(Me.Name, sender.Name, myDad, Ref, Nothing)

    End Sub
    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim cont As Control
        ' Children are wired before their container, so every control at any depth gets the hover
        ' handler.
        For Each cont In ParentCont.Controls
            If cont.Controls.Count > 0 Then
                ItterateControls(cont)
            End If
            Try
                AddHandler cont.MouseHover, AddressOf DoHelp
            Catch MyEX As Exception
            End Try
        Next

    End Sub
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ItterateControls(Me)

    End Sub
End Class
