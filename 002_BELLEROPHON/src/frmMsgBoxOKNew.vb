''' <summary>
''' A one-button message dialog. Callers set Title, Prompt and aButton1 before showing it, and
''' Activated copies them onto the caption, the label and the button. Clicking the button stores
''' MsgBoxResult.Ok in ReturnValue and disposes the form. Closing is cancelled unless the form is
''' already disposed or CloseMe is set.
''' </summary>
Public Class frmMsgBoxOKNew

    Private msTitle As String
    Private msPrompt As String
    Private mavButton1 As String
    Private mlReturn As Long
    Private CloseMe As Boolean

    Property Title() As String
        Get
            Return msTitle
        End Get
        Set(value As String)
            msTitle = value
        End Set
    End Property


    Property Prompt() As String
        Get
            Return msPrompt
        End Get
        Set(value As String)
            msPrompt = value
        End Set
    End Property


    Property aButton1() As String
        Get
            Return mavButton1
        End Get
        Set(value As String)
            mavButton1 = value
        End Set
    End Property


    ''' <summary>
    ''' This stays 0, the Long default, until Button1 is clicked, and then holds MsgBoxResult.Ok
    ''' (1).
    ''' </summary>
    ReadOnly Property ReturnValue() As Long
        Get
            Return mlReturn
        End Get
    End Property

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        mlReturn = MsgBoxResult.Ok
        Me.Dispose()

    End Sub

    Private Sub frmcMsgBox_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Mono raises Closing again once a button has disposed the box; a result then lets Mono re-enable the windows the dialog disabled.
        If IsDisposed Then DialogResult = DialogResult.OK Else If Not (CloseMe) Then e.Cancel = True

    End Sub

    ''' <summary>
    ''' This runs on every activation, so property changes made while the form is shown appear the
    ''' next time it is activated.
    ''' </summary>
    Private Sub frmcMsgBox_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated

        Me.Title = msTitle
        Me.Text = msTitle
        lMessage.Text = msPrompt
        Me.Button1.Text = mavButton1
        Me.Opacity = 0.88

    End Sub
End Class
