Imports System.Drawing.Drawing2D
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmDispSched

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paints the form background with a diagonal gradient from white to the colour made of
    ''' s3GBCode.stdCRed, stdCGreen and stdCBlue. When bRemote is True, only the default background
    ''' from the base call is shown.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        ' The base call comes first so the gradient is drawn over the normal background, not under
        ' it.
        MyBase.OnPaintBackground(e)
        ' Errors in the lines below are skipped. For example, LinearGradientBrush throws on a
        ' zero-size ClientRectangle, and Color.FromArgb throws if a component is outside 0 to 255.
        ' In those cases nothing is filled and painting carries on.
        On Error Resume Next
        'Define a new brush
        Dim lgBrush As New Drawing2D.LinearGradientBrush( _
            ClientRectangle, _
            Color.White, _
            Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), _
            Drawing2D.LinearGradientMode.BackwardDiagonal)
        'Fill a rectangle to show the brush
        If bRemote = False Then e.Graphics.FillRectangle(lgBrush, ClientRectangle)
        'Dispose brush
        lgBrush.Dispose()
    End Sub

    Dim myMonthMon As Boolean = False
    Dim myMonthTue As Boolean = False
    Dim myMonthWed As Boolean = False
    Dim myMonthThu As Boolean = False
    Dim myMonthFri As Boolean = False
    Dim myMonthSat As Boolean = False
    Dim myMonthSun As Boolean = False
    Dim myMonth As Short = 0

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose, not when the form is
        ' finalized.
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
