Partial Public Class frmRanges
    Inherits System.Windows.Forms.Form

End Class
