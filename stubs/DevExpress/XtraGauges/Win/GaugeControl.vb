' Stand-in for the DevExpress control library: DevExpress.XtraGauges.Win (the gauge control that draws the
' gauges it holds).
Imports DevExpress.XtraGauges.Base
Imports DevExpress.XtraGauges.Core.Model

Namespace DevExpress.XtraGauges.Win

    Public Class GaugeItems(Of T As GaugeItem)
        Inherits System.Collections.ObjectModel.Collection(Of T)
        Private ReadOnly mOwner As GaugeBase
        Friend Sub New(owner As GaugeBase)
            mOwner = owner
        End Sub
        Public Sub AddRange(items As T())
            For Each i In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            item.Gauge = mOwner : mOwner.Changed()
        End Sub
    End Class

    Public MustInherit Class GaugeBase
        Implements IGauge, ISupportInitialize
        Friend Control As GaugeControl
        Public Property Name As String = ""
        Public Property Bounds As Rectangle

        Friend Sub Changed()
            If Control IsNot Nothing Then Control.Invalidate()
        End Sub

        Friend MustOverride Sub Draw(g As Graphics, r As Rectangle, font As Font)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GaugeCollection
        Inherits System.Collections.ObjectModel.Collection(Of IGauge)
        Private ReadOnly mOwner As GaugeControl
        Friend Sub New(owner As GaugeControl)
            mOwner = owner
        End Sub
        Public Sub AddRange(items As IGauge())
            For Each i In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As IGauge)
            MyBase.InsertItem(index, item)
            Dim g = TryCast(item, GaugeBase)
            If g IsNot Nothing Then g.Control = mOwner
            mOwner.Invalidate()
        End Sub
    End Class

    Public Class GaugeControl
        Inherits Control
        Implements ISupportInitialize

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            Gauges = New GaugeCollection(Me)
        End Sub

        Public ReadOnly Property Gauges As GaugeCollection
        Public Property AutoLayout As Boolean = True
        ''' <summary>
        ''' BorderStyle is only stored here, so this stub draws no border. The DevExpress control
        ''' draws the border style that is chosen.
        ''' </summary>
        Public Property BorderStyle As DevExpress.XtraEditors.Controls.BorderStyles

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            For Each g In Gauges.OfType(Of GaugeBase)()
                Dim r = If(AutoLayout OrElse g.Bounds.IsEmpty, ClientRectangle, g.Bounds)
                If Gauges.Count > 1 AndAlso AutoLayout Then r = New Rectangle(Width * Gauges.IndexOf(g) \ Gauges.Count, 0, Width \ Gauges.Count, Height)
                g.Draw(e.Graphics, r, Font)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub
    End Class

End Namespace
