' Stand-in for the DevExpress control library: DevExpress.XtraCharts.Printing (how a chart is sized when
' printed).
Namespace DevExpress.XtraCharts.Printing

    Public Enum PrintSizeMode
        None
        Zoom
    End Enum

End Namespace
