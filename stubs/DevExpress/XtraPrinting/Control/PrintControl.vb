' Stand-in for the DevExpress control library: DevExpress.XtraPrinting.Control (a control that shows the
' pages of a printing system or report, one under the other).

Namespace DevExpress.XtraPrinting.Control

    ' Shows pages one under the other, at Zoom; by default those of its printing system.
    Public Class PrintControl
        Inherits ScrollableControl

        Private mPages As DevExpress.XtraPrinting.DocPages, mZoom As Single = 1

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            AutoScroll = True
            BackColor = SystemColors.AppWorkspace
        End Sub

        Public Property PrintingSystem As PrintingSystem
        ''' <summary>
        ''' IsMetric and ShowPageMargins are stored but ignored in this stub, which draws no margin
        ''' lines, unlike DevExpress, where ShowPageMargins shows them.
        ''' </summary>
        Public Property IsMetric As Boolean
        Public Property ShowPageMargins As Boolean = True

        Public Property Zoom As Single
            Get
                Return mZoom
            End Get
            Set(value As Single)
                mZoom = Math.Max(0.1F, value) : Arrange()
            End Set
        End Property

        Friend Property Pages As DevExpress.XtraPrinting.DocPages
            Get
                Return mPages
            End Get
            Set(value As DevExpress.XtraPrinting.DocPages)
                mPages = value : Arrange()
            End Set
        End Property

        Public Sub UpdatePageView()
            If PrintingSystem IsNot Nothing Then Pages = PrintingSystem.Pages
        End Sub

        Private ReadOnly Property PageRect(i As Integer) As Rectangle
            Get
                Dim s = 0.96F * mZoom
                Dim w = CInt(mPages.PageSize.Width * s), h = CInt(mPages.PageSize.Height * s)
                Return New Rectangle(10, 10 + i * (h + 10), w, h)
            End Get
        End Property

        Private Sub Arrange()
            If mPages IsNot Nothing AndAlso mPages.Count > 0 Then
                Dim last = PageRect(mPages.Count - 1)
                AutoScrollMinSize = New Size(last.Right + 10, last.Bottom + 10)
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If mPages Is Nothing Then Return
            e.Graphics.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y)
            For i = 0 To mPages.Count - 1
                Dim r = PageRect(i)
                e.Graphics.FillRectangle(Brushes.White, r) : e.Graphics.DrawRectangle(Pens.Black, r)
                DevExpress.XtraPrinting.DocPages.Draw(e.Graphics, mPages(i), 0.96F * mZoom, r.Location)
            Next
        End Sub
    End Class

End Namespace
