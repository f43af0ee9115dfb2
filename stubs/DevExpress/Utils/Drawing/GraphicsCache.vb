' Stand-in for the DevExpress control library: DevExpress.Utils.Drawing.GraphicsCache, the
' Graphics of a custom-draw event with brushes made on request.
Imports System.Drawing.Drawing2D

Namespace DevExpress.Utils.Drawing

    Public Class GraphicsCache
        Implements IDisposable

        Private ReadOnly mBrushes As New List(Of Brush)

        Public Sub New(graphics As Graphics)
            Me.Graphics = graphics
        End Sub

        Public ReadOnly Property Graphics As Graphics

        Public Function GetGradientBrush(rect As Rectangle, color1 As Color, color2 As Color, mode As LinearGradientMode) As Brush
            Dim b As Brush = If(rect.Width > 0 AndAlso rect.Height > 0, New LinearGradientBrush(rect, color1, color2, mode), New SolidBrush(color1))
            mBrushes.Add(b)
            Return b
        End Function

        Friend Function Keep(b As Brush) As Brush
            mBrushes.Add(b)
            Return b
        End Function

        Public Sub DrawString(s As String, font As Font, brush As Brush, rect As Rectangle, format As StringFormat)
            Graphics.DrawString(s, font, brush, rect, format)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each b In mBrushes
                b.Dispose()
            Next
            mBrushes.Clear()
        End Sub
    End Class

End Namespace
