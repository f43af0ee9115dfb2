' Stand-in for the DevExpress control library: DevExpress.XtraReports (the attribute naming a report
' control's designer class).

Namespace DevExpress.XtraReports

    ' Names the designer class of a report control.
    <AttributeUsage(AttributeTargets.Class)>
    Public Class XRDesignerAttribute
        Inherits Attribute
        Public Sub New(designerTypeName As String)
            Me.DesignerTypeName = designerTypeName
        End Sub
        Public ReadOnly Property DesignerTypeName As String
    End Class

End Namespace
