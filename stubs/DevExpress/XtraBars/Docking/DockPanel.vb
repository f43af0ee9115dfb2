' Stand-in for the DevExpress control library: DevExpress.XtraBars.Docking, the panels a dock
' manager shows; a panel keeps its content in its control container.
Namespace DevExpress.XtraBars.Docking

    Public Class ControlContainer
        Inherits Panel
    End Class

    Public Class DockPanel
        Inherits Panel

        Public Sub New()
            ControlContainer = New ControlContainer With {.Dock = DockStyle.Fill}
            Controls.Add(ControlContainer)
        End Sub

        Public ReadOnly Property ControlContainer As ControlContainer
    End Class

    Public Class DockPanelEventArgs
        Inherits EventArgs
        Public Sub New(panel As DockPanel)
            Me.Panel = panel
        End Sub
        Public ReadOnly Property Panel As DockPanel
    End Class

End Namespace
