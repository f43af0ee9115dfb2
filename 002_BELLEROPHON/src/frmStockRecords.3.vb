Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

End Class
