' Paints a white-to-colour diagonal gradient behind the form unless bRemote is set, and releases
' designer components on dispose.
#Region " Imports "

Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting

#End Region

Partial Public Class myAnalysisMenu
    Inherits System.Windows.Forms.Form

#Region "  Public Variables "

    Public bSalesAna As Boolean = False
    Public bGeograph As Boolean = False
    Public bSalesPerf As Boolean = False
    Public bPerfTarg As Boolean = False
    Public bAnaRel As Boolean = False

    ''' <summary>
    ''' Upper bounds are inclusive, so this holds 3 by 14 integers.
    ''' </summary>
    Private myArray(2, 13) As Integer
    Private myCurrentPeriod As Short = 0

#End Region

    Protected Overloads Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' Errors while building or filling the brush are skipped, leaving the base background
        ' already painted.
        On Error Resume Next
        Dim oLgBrush As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)

        If Not bRemote Then e.Graphics.FillRectangle(oLgBrush, Me.ClientRectangle)
        oLgBrush.Dispose()

    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on explicit disposal, not from the finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

End Class
