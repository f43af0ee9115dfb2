Partial Class frmStockRecords
    Inherits System.Windows.Forms.Form

    Friend WithEvents btImportDP As System.Windows.Forms.Button
    Friend WithEvents tbNewItem As System.Windows.Forms.TextBox
    Friend WithEvents tbDrawPower As System.Windows.Forms.TextBox
End Class
