' Stand-in for the DevExpress control library: DevExpress.XtraPrinting.Preview, the zoom box of a
' print preview bar (a plain combo box).
Namespace DevExpress.XtraPrinting.Preview

    Public Class PrintPreviewRepositoryItemComboBox
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Public Property AutoComplete As Boolean = True
    End Class

End Namespace
