''' <summary>
''' Shows a larger two-button message box. Callers set Title, Prompt and two captions, which are
''' applied to the controls whenever the form is activated. Clicking a button disposes the form and
''' keeps that button's Tag as ReturnValue, and ordinary close requests are refused. A
''' white-to-standard-colour diagonal gradient fills the background except when bRemote is set.
''' </summary>
Public Class frmcMsgBoxBig

    Private msTitle As String
    Private msPrompt As String
    Private mavButton1 As String
    Private mavbutton2 As String
    Private mlReturn As Long
    Private CloseMe As Boolean

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' A zero-size client rectangle makes the brush constructor throw; resuming leaves the base
        ' background in place.
        On Error Resume Next
        Dim br As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        If bRemote = False Then e.Graphics.FillRectangle(br, Me.ClientRectangle)
        br.Dispose()
    End Sub


    Public Property Title() As String
        Get
            Title = msTitle
        End Get
        Set(ByVal Value As String)
            msTitle = Value
        End Set
    End Property

    Public Property Prompt() As String
        Get
            Prompt = msPrompt
        End Get
        Set(ByVal Value As String)
            msPrompt = Value
        End Set
    End Property

    Public Property aButton1() As String
        Get
            aButton1 = mavButton1
        End Get
        Set(ByVal Value As String)
            mavButton1 = Value
        End Set
    End Property
    Public Property aButton2() As String
        Get
            aButton2 = mavbutton2
        End Get
        Set(ByVal Value As String)
            mavbutton2 = Value
        End Set
    End Property

    ''' <summary>
    ''' This is 0 until a button is clicked, and afterwards it holds that button's Tag as a Long.
    ''' </summary>
    Public ReadOnly Property ReturnValue() As Long
        Get
            ReturnValue = mlReturn
        End Get
    End Property

    ''' <summary>
    ''' The Tag is read after Dispose, and a Tag that does not convert to Long makes this throw.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dispose()
        mlReturn = Button1.Tag
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dispose()
        mlReturn = Button2.Tag
    End Sub

    Private Sub frmcMsgBox_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' This cancels every close, including the title-bar close, while CloseMe is False.
        If CloseMe = False Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Captions are copied on each activation, so they must be set before showing the form.
    ''' </summary>
    Private Sub frmcMsgBox_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        S3WinTop1.lblTitle.Text = msTitle
        lMessage.Text = msPrompt
        Button1.Text = mavButton1
        Button2.Text = mavbutton2
        S3WinTop1.bCanMove = True
        S3WinTop1.bCanClose = True
        Me.Opacity = 0.83
    End Sub

End Class
