' Stand-in for System.Speech (speech synthesis), which Mono lacks. A synthesizer with no audio
' output: whatever it is asked to say comes out as silence, so no viseme is ever reached.
Namespace System.Speech.Synthesis

    Public Class SpeechSynthesizer
        Implements IDisposable

        Public Event VisemeReached As EventHandler(Of VisemeReachedEventArgs)

        Public Sub SpeakSsmlAsync(ByVal textToSpeak As String)
        End Sub

        Public Sub SpeakAsyncCancelAll()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class VisemeReachedEventArgs
        Inherits EventArgs

        Public ReadOnly Property Viseme As Integer
        Public ReadOnly Property Emphasis As Integer
    End Class
End Namespace
