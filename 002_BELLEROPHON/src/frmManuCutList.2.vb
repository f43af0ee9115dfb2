Partial Public Class frmManuCutList
    Inherits System.Windows.Forms.Form

End Class
