''' <summary>
''' Two-button message box. The caller sets Title, Prompt and the two button captions, shows the
''' form, then reads ReturnValue. Each activation copies those strings onto the caption, the label
''' and the buttons, and tags the buttons 1 and 2. A click disposes the form and stores the clicked
''' button's tag, while Closing blocks other closes unless CloseMe is True.
''' </summary>
Public Class frmMsgBoxBigNew
    Private msTitle As String
    Private msPrompt As String
    Private mavButton1 As String
    Private mavbutton2 As String
    ''' <summary>
    ''' Stays 0 until a button is clicked, then holds that button's Tag: 1 or 2.
    ''' </summary>
    Private mlReturn As Long

    Public Property Title() As String
        Get
            Return Me.msTitle
        End Get
        Set(ByVal Value As String)
            Me.msTitle = Value
        End Set
    End Property
    Public Property Prompt() As String
        Get
            Return Me.msPrompt
        End Get
        Set(ByVal Value As String)
            Me.msPrompt = Value
        End Set
    End Property
    Public Property aButton1() As String
        Get
            Return Me.mavButton1
        End Get
        Set(ByVal Value As String)
            Me.mavButton1 = Value
        End Set
    End Property
    Public Property aButton2() As String
        Get
            Return Me.mavbutton2
        End Get
        Set(ByVal Value As String)
            Me.mavbutton2 = Value
        End Set
    End Property
    Public ReadOnly Property ReturnValue() As Long
        Get
            Return Me.mlReturn
        End Get
    End Property

    ''' <summary>
    ''' The Tag is read after Dispose. ReturnValue is 1 once this runs.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Dispose()
        Me.mlReturn = CLng(Me.Button1.Tag)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
        Me.mlReturn = CLng(Me.Button2.Tag)
    End Sub

    ''' <summary>
    ''' Only read in Closing below. While it is False, any close not begun by a button's Dispose is
    ''' cancelled.
    ''' </summary>
    Private CloseMe As Boolean
    Private Sub frmcMsgBox_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Mono raises Closing again once a button has disposed the box; a result then lets Mono re-enable the windows the dialog disabled.
        If Me.IsDisposed Then Me.DialogResult = DialogResult.OK Else If Me.CloseMe = False Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Runs on every activation, so values set before the form gains focus are shown. The Tags used
    ''' by the click handlers are assigned here.
    ''' </summary>
    Private Sub frmcMsgBox_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.Text = Me.msTitle
        Me.Title = Me.msTitle
        Me.lMessage.Text = Me.msPrompt
        Me.Button1.Text = Me.mavButton1
        Me.Button2.Text = Me.mavbutton2
        Me.Button1.Tag = 1
        Me.Button2.Tag = 2
        Me.Opacity = 0.88
    End Sub

End Class
