' Stand-in for the DevExpress control library: DevExpress.XtraGauges.Core.Drawing (brushes and appearances
' of gauge parts).

Namespace DevExpress.XtraGauges.Core.Drawing

    ' A solid brush given as "Color:Name" or "Color:#RRGGBB".
    Public Class SolidBrushObject
        Public Sub New(text As String)
            Dim v = If(text, "").Replace("Color:", "").Trim()
            Try
                Color = If(v.StartsWith("#"), ColorTranslator.FromHtml(v), Color.FromName(v))
            Catch ex As Exception
                Color = Color.Black
            End Try
        End Sub
        Public ReadOnly Property Color As Color
    End Class

    Public Class BaseAppearance
        Public Property Brush As SolidBrushObject
        Public Property ContentBrush As SolidBrushObject
        Public Property TextBrush As SolidBrushObject
        Public Property Font As Font
    End Class

End Namespace
