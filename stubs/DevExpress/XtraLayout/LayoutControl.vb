' Stand-in for the DevExpress control library: DevExpress.XtraLayout.LayoutControl, a panel that
' lays out the controls put on it.
Namespace DevExpress.XtraLayout

    Public Class LayoutControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
