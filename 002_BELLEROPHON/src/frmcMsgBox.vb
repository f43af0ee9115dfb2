''' <summary>
''' Shows a two-button message box: callers set Title, Prompt and the two button captions, which are
''' only stored until the form is activated and then copied onto the title-bar control, the label
''' and the buttons. Clicking either button disposes the form and records that button's Tag as
''' ReturnValue. The Closing handler cancels any other attempt to close it. The background is a
''' diagonal gradient from white to the shared standard colour unless bRemote is set.
''' </summary>
Public Class frmcMsgBox

    Private msTitle As String
    Private msPrompt As String
    Private mavButton1 As String
    Private mavbutton2 As String
    Private mlReturn As Long
    Private CloseMe As Boolean

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Errors are skipped here because LinearGradientBrush throws for a zero-size client
        ' rectangle, such as a minimised form; the paint then keeps only the base background.
        On Error Resume Next
        Dim br As New System.Drawing.Drawing2D.LinearGradientBrush( _
            Me.ClientRectangle, _
            Color.White, _
            Color.FromArgb(stdCRed, stdCGreen, stdCBlue), _
            System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is True the gradient is not drawn and only the base background shows.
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
    ''' The Tag of the clicked button, converted to Long; it stays 0 until a button is clicked.
    ''' </summary>
    Public ReadOnly Property ReturnValue() As Long
        Get
            ReturnValue = mlReturn
        End Get
    End Property

    ''' <summary>
    ''' The box is disposed before the Tag is stored, and the Tag must convert to Long or the
    ''' assignment throws.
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
        ' Mono raises Closing again once a button has disposed the box; a result then lets Mono re-enable the windows the dialog disabled.
        If IsDisposed Then
            DialogResult = DialogResult.OK
        ElseIf CloseMe = False Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The stored texts reach the controls on every activation, so the properties must be set
    ''' before the box is shown; later changes appear only at the next activation.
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

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
