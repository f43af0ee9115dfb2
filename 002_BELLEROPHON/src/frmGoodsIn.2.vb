Partial Public Class frmGoodsIn
    Inherits System.Windows.Forms.Form

End Class
