' Stand-in for the DevExpress control library: DevExpress.LookAndFeel (skin settings are kept
' and otherwise not drawn; the stand-in controls look like plain Windows Forms controls).
Namespace DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Flat
        UltraFlat
        Style3D
        Office2003
        Skin
    End Enum

    Public Class UserLookAndFeel
        Private Shared ReadOnly mDefault As New UserLookAndFeel

        Friend Shared ReadOnly Property [Default] As UserLookAndFeel
            Get
                Return mDefault
            End Get
        End Property

        Public Property SkinName As String = "Caramel"
        Public Property Style As LookAndFeelStyle = LookAndFeelStyle.Skin
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Property UseWindowsXPTheme As Boolean
    End Class

    Public Class DefaultLookAndFeel
        Inherits Component

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return UserLookAndFeel.Default
            End Get
        End Property
    End Class

End Namespace
