' Drives an animated talking face on a user control, speaking text through a speech synthesizer.
' Say turns plain text into SSML with MarkUp and starts speech asynchronously. The synthesizer's
' viseme events pick a face image to show. Two timers make the face blink at random intervals. The
' handler is attached on Load and detached on Disposed, which also disposes the synthesizer.
Imports System.Speech
Imports System.Speech.Synthesis

Public Class ptHelpGirl

    Private synth As New Speech.Synthesis.SpeechSynthesizer
    ''' <summary>
    ''' pitch and rate are placed into the prosody tag with "st" and "%" appended, so "+2" becomes
    ''' "+2st" and "+0%" respectively.
    ''' </summary>
    Public pitch As String = "+0"
    Public rate As String = "+0"
    Public volume As String = "100"

    Public Sub StopTalking()
        synth.SpeakAsyncCancelAll()
    End Sub

    Public Sub VisemeReached(ByVal sender As Object, ByVal e As Speech.Synthesis.VisemeReachedEventArgs)
        Try
            Dim pic As Int16 = 0
            ' Maps each viseme id from 0 to 21 to an image index. Any other id leaves pic at 0.
            Select Case e.Viseme
                Case 0
                    pic = 0
                Case 1
                    pic = 5
                Case 2
                    pic = 1
                Case 3
                    pic = 10
                Case 4
                    pic = 2
                Case 5
                    pic = 3
                Case 6
                    pic = 6
                Case 7
                    pic = 16
                Case 8
                    pic = 10
                Case 9
                    pic = 1
                Case 10
                    pic = 1
                Case 11
                    pic = 2
                Case 12
                    pic = 1
                Case 13
                    pic = 7
                Case 14
                    pic = 8
                Case 15
                    pic = 11
                Case 16
                    pic = 12
                Case 17
                    pic = 14
                Case 18
                    pic = 4
                Case 19
                    pic = 13
                Case 20
                    pic = 7
                Case 21
                    pic = 9
            End Select

            ' A nonzero emphasis value picks the same index from the emphasis image list instead
            ' of the standard one. Errors, such as an index missing from a list, are swallowed.
            If e.Emphasis = 0 Then
                pbFace.BackgroundImage = ilStd.Images(pic)
            Else
                pbFace.BackgroundImage = ilEmp.Images(pic)
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub tStop_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tStop.Tick
        ' Restores the face saved by tBlink_Tick. Random.Next excludes its upper bound, so the
        ' next blink comes after 2, 3, 4 or 5 seconds.
        pbFace.BackgroundImage = tStop.Tag
        tStop.Enabled = False
        Dim r As Object = New Random()
        tBlink.Interval = r.Next(2, 6) * 1000
    End Sub

    Private Sub tBlink_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tBlink.Tick
        ' Saves the current face in tStop.Tag before showing the blink image, so tStop_Tick can
        ' put it back.
        tStop.Tag = pbFace.BackgroundImage
        pbFace.BackgroundImage = ilEmo.Images(0)
        tStop.Start()
    End Sub

    Private Sub UserControl1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler synth.VisemeReached, _
          New EventHandler(Of Speech.Synthesis.VisemeReachedEventArgs)(AddressOf Me.VisemeReached)
        pbFace.BackgroundImage = ilStd.Images(0)
        tBlink.Start()
    End Sub

    Private Sub ptHelpGirl_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler synth.VisemeReached, AddressOf Me.VisemeReached
        synth.Dispose()
    End Sub

    Function MarkUp(ByVal str As String) As String
        Dim Words As String

        Words = "<ssml:speak version=""1.0"" xmlns:ssml=""http://www.w3.org/2001/10/synthesis"" xml:lang=""en-GB"">" & _
                " <ssml:p>"
        Dim SingleWord As Integer = 1
        Dim aWord As String = ""
        Dim prosody As String
        prosody = "<ssml:prosody pitch=""" & pitch & "st"" rate=""" & rate & "%"" volume=""" & volume & """>"
        Words += prosody
        ' Builds words character by character. Each word keeps its trailing space. A word with no
        ' lowercase letters, such as "HELLO " or "42 ", equals its uppercase form and is wrapped
        ' in emphasis.
        While SingleWord <= str.Length
            aWord += Mid(str, SingleWord, 1)
            If Mid(str, SingleWord, 1) = " " Then
                If aWord = UCase(aWord) Then
                    Words += "<ssml:emphasis>" & System.Security.SecurityElement.Escape(aWord) & "</ssml:emphasis>"
                Else
                    Words += System.Security.SecurityElement.Escape(aWord)
                End If
                aWord = ""
            End If
            SingleWord += 1
        End While
        ' The final word has no trailing space, so it is added without the emphasis check. For
        ' example, "HI there" gives an emphasised "HI " followed by a plain "there". Escaping
        ' keeps characters like & and < from breaking the XML.
        Words += System.Security.SecurityElement.Escape(aWord)
        Words += "</ssml:prosody>"
        Words += "</ssml:p></ssml:speak>"
        Return Words
    End Function

    Public Sub Say(ByVal WordsToSay As String)
        tBlink.Stop()

        Dim r As String = MarkUp(WordsToSay)
        ' SpeakSsmlAsync returns at once, so blinking restarts while speech is still playing.
        synth.SpeakSsmlAsync(r)
        tBlink.Start()
    End Sub

    Public Event MouseHover As EventHandler
    Public Event MouseEnter As EventHandler
    Public Event MouseLeave As EventHandler

    ''' <summary>
    ''' These handlers re-raise the picture box's mouse events as this control's own events, so a
    ''' host sees them even though the picture box covers the control.
    ''' </summary>
    Private Sub pbFace_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbFace.MouseEnter
        RaiseEvent MouseEnter(sender, e)
    End Sub

    Private Sub pbFace_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbFace.MouseHover
        RaiseEvent MouseHover(sender, e)
    End Sub

    Private Sub pbFace_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbFace.MouseLeave
        RaiseEvent MouseLeave(sender, e)
    End Sub
End Class
