' Stand-in for the DevExpress control library: DevExpress.XtraNavBar.ViewInfo, the painting styles
' a navigation bar is given. Only the choice matters here: the navigation-pane style keeps one
' group open at a time, the explorer-bar style lets each group open and close.
Namespace DevExpress.XtraNavBar.ViewInfo

    Public Class StandardSkinNavigationPaneViewInfoRegistrator
        Public Sub New(skinName As String)
        End Sub
    End Class

    Public Class SkinExplorerBarViewInfoRegistrator
    End Class

End Namespace
