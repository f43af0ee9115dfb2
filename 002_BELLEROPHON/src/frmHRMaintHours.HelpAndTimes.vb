' When the form loads, every control on it, including nested ones, gets a mouse-hover handler that
' passes the form name, control name, myDad and a caption to s3GBCode.ShowHelp. The caption is the
' hovered control's Text, read late-bound as Option Strict Off permits, with "Help" as the
' fallback. A private Times structure holds start, finish and lunch times for each day of a week,
' plus a Boolean per day.
Option Strict Off
Option Explicit On
Partial Public Class frmHRMaintHours
	Inherits DevExpress.XtraEditors.XTraForm


    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim Text As String

        ' This is a late-bound read, so a sender without a readable Text property lands in the
        ' Catch and gets "Help".
        Try
            Text = sender.text
        Catch ex As Exception
            Text = "Help"
        End Try

        ' An empty caption, such as an unlabelled panel's, also falls back to "Help".
        If Text = "" Then Text = "Help"

        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, Text, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        Dim objControl As System.Windows.Forms.Control
        For Each objControl In ParentCont.Controls
            ' This recurses into containers first, so nested children get the handler as well as
            ' the container itself.
            If objControl.Controls.Count > 0 Then ItterateControls(objControl)

            Try
                AddHandler objControl.MouseHover, New System.EventHandler(AddressOf DoHelp)
            Catch ex As Exception

            End Try
        Next objControl
    End Sub
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    Private Structure Times
        Dim Week As Integer
        Dim MonStart As DateTime
        Dim MonFin As DateTime
        Dim MonLunStart As DateTime
        Dim MonLunFin As DateTime
        Dim TueStart As DateTime
        Dim TueFin As DateTime
        Dim TueLunStart As DateTime
        Dim TueLunFin As DateTime
        Dim WedStart As DateTime
        Dim WedFin As DateTime
        Dim WedLunStart As DateTime
        Dim WedLunFin As DateTime
        Dim ThurStart As DateTime
        Dim ThurFin As DateTime
        Dim ThurLunStart As DateTime
        Dim ThurLunFin As DateTime
        Dim FriStart As DateTime
        Dim FriFin As DateTime
        Dim FriLunStart As DateTime
        Dim FriLunFin As DateTime
        Dim SatStart As DateTime
        Dim SatFin As DateTime
        Dim SatLunStart As DateTime
        Dim SatLunFin As DateTime
        Dim SunStart As DateTime
        Dim SunFin As DateTime
        Dim SunLunStart As DateTime
        Dim SunLunFin As DateTime
        Dim MonChk As Boolean
        Dim TueChk As Boolean
        Dim WedChk As Boolean
        Dim ThurChk As Boolean
        Dim FriChk As Boolean
        Dim SatChk As Boolean
        Dim SunChk As Boolean
    End Structure

End Class
