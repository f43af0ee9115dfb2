Partial Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    Friend WithEvents tTColours As System.Windows.Forms.TabPage
    Friend WithEvents tTStruct As System.Windows.Forms.TabPage
    Friend WithEvents tTROUTING As System.Windows.Forms.TabPage
    Friend WithEvents tTCosting As System.Windows.Forms.TabPage
    Friend WithEvents btLabel As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Barcode1 As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lFont As System.Windows.Forms.Label
    Friend WithEvents lFont2 As System.Windows.Forms.Label
    Friend WithEvents tvBom As System.Windows.Forms.TreeView
    Friend WithEvents btImportDP As System.Windows.Forms.Button
    Friend WithEvents tbNewItem As System.Windows.Forms.TextBox
    Friend WithEvents tbDrawPower As System.Windows.Forms.TextBox
End Class
