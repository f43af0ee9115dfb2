' Stand-in for the DevExpress control library: DevExpress.XtraReports.Design (designer classes of report
' controls: their action lists, and adding a data source to a designer's container).
Imports System.ComponentModel.Design
Imports DevExpress.XtraReports.UI

Namespace DevExpress.XtraReports.Design

    Public Class XRControlDesigner
        Inherits ComponentDesigner

        ' The action lists a designer shows, as RegisterActionLists fills them.
        Public Overrides ReadOnly Property ActionLists As DesignerActionListCollection
            Get
                Dim list As New DesignerActionListCollection
                RegisterActionLists(list)
                Return list
            End Get
        End Property

        Protected Overridable Sub RegisterActionLists(list As DesignerActionListCollection)
        End Sub
    End Class

    Public Class SubreportDesigner
        Inherits XRControlDesigner
        Protected Overrides Sub RegisterActionLists(list As DesignerActionListCollection)
            list.Add(New XRSubReportDesignerActionList(Me))
        End Sub
    End Class

    Public Class XRSubReportDesignerActionList
        Inherits DesignerActionList
        Private ReadOnly mDesigner As XRControlDesigner

        Public Sub New(designer As XRControlDesigner)
            MyBase.New(designer.Component)
            mDesigner = designer
        End Sub

        Public Property ReportSource As XtraReport
            Get
                Dim s = TryCast(mDesigner.Component, XRSubreport)
                Return If(s Is Nothing, Nothing, s.ReportSource)
            End Get
            Set(value As XtraReport)
                Dim s = TryCast(mDesigner.Component, XRSubreport)
                If s IsNot Nothing Then s.ReportSource = value
            End Set
        End Property
    End Class

    Public Class ReportDesigner
        Public Shared Sub AddToContainer(host As IDesignerHost, component As IComponent)
            If host IsNot Nothing AndAlso component IsNot Nothing Then host.Container.Add(component)
        End Sub
        Public Shared Sub RemoveFromContainer(host As IDesignerHost, component As IComponent)
            If host IsNot Nothing AndAlso component IsNot Nothing Then host.Container.Remove(component)
        End Sub
    End Class

End Namespace
