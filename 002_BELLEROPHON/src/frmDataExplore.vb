' Paints the form with a diagonal gradient, skins it on load, and hooks a mouse-hover help handler
' onto every control in its tree. DoHelp passes the hovered control's caption and name, with
' myDad, to ShowHelp.
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors

Public Class frmDataExplore
    Inherits System.Windows.Forms.Form

    Public myDad As frmBellerophon

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        'On Error Resume Next
        Dim brush As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(brush, Me.ClientRectangle)
        ' The brush wraps a GDI+ resource, so it is released after each paint.
        brush.Dispose()
    End Sub

    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Skin(Me)
    End Sub

    Private Structure ParsText
        Public Text As String
        Public Pos As Int16
    End Structure


    Private Function ParseTextForSQL(ByVal myText As String) As String
        Return ""
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConvert.Click
        Me.tbSQL.Text = Me.ParseTextForSQL(Me.tbEnglish.Text)
    End Sub

    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim mCaption As String
        Try
            ' Late-bound read of the sender's text; if that lookup throws, or the text is empty,
            ' the caption falls back to "Help".
            mCaption = sender.text
        Catch ex As Exception
            mCaption = "Help"
        End Try
        If mCaption = "" Then mCaption = "Help"

        ShowHelp(Me.Name, sender.Name, myDad, mCaption, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, so nested children are wired before their container;
    ''' each call adds another handler, so calling it twice would show help twice per hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each mCont As Control In ParentCont.Controls
            If mCont.Controls.Count > 0 Then
                Me.ItterateControls(mCont)
            End If
            Try
                AddHandler mCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ItterateControls(Me)
    End Sub
End Class
