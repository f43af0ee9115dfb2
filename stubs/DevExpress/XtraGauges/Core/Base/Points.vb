' Stand-in for the DevExpress control library: DevExpress.XtraGauges.Core.Base (points and factors of gauge
' layouts).

Namespace DevExpress.XtraGauges.Core.Base

    Public Structure PointF2D
        Public Sub New(x As Single, y As Single)
            Me.X = x : Me.Y = y
        End Sub
        Public Property X As Single
        Public Property Y As Single
    End Structure

    Public Structure FactorF2D
        Public Sub New(x As Single, y As Single)
            Me.XFactor = x : Me.YFactor = y
        End Sub
        Public Property XFactor As Single
        Public Property YFactor As Single
    End Structure

End Namespace
