' Stand-in for the DevExpress control library: DevExpress.XtraGauges.Base (what a gauge control holds).

Namespace DevExpress.XtraGauges.Base

    Public Interface IGauge
    End Interface

End Namespace
