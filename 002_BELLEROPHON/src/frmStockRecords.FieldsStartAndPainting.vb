' Windows form that builds its designer components in the constructor, releases them in Dispose,
' and paints a white-to-standard-colour diagonal gradient over its default background.
Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

    Public myPage As New DevExpress.XtraTab.XtraTabPage
    Dim SaveChanges As Boolean = False
    Dim myHighLightColor As Color = Color.Yellow
    Dim myImgList As New ImageList
    Dim globEdit As Boolean = False
    Dim frmDoc As New frmDocumentStore
    Dim bSwitchBack As Boolean = True
    Dim iTimeOutInterval As Integer = 300

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Designer components are released only on an explicit dispose, not from the finalizer, while
    ''' the base form is disposed either way.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Errors such as the brush failing on a zero-size client area are skipped, so painting
        ' carries on.
        On Error Resume Next
        Dim Brush As System.Drawing.Drawing2D.LinearGradientBrush = New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is set only the base background shows, though the brush is still built and
        ' disposed.
        If Not bRemote Then
            e.Graphics.FillRectangle(Brush, Me.ClientRectangle)
        End If
        Brush.Dispose()
    End Sub
End Class
