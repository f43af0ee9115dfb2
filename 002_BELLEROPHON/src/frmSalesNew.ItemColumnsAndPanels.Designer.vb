Imports BELLEROPHON
Partial Class frmSalesNew
    Inherits System.Windows.Forms.Form

    Friend WithEvents iCarcID As System.Windows.Forms.ColumnHeader
    Friend WithEvents iHandleID As System.Windows.Forms.ColumnHeader
    Friend WithEvents iDecEnd As System.Windows.Forms.ColumnHeader
    Friend WithEvents iDecHand As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents iRange As System.Windows.Forms.ColumnHeader
    Friend WithEvents iCarc As System.Windows.Forms.ColumnHeader
    Friend WithEvents iHandle As System.Windows.Forms.ColumnHeader
    Friend WithEvents iDecEndID As System.Windows.Forms.ColumnHeader
    Friend WithEvents iDecEndHandID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pOrdDetails As System.Windows.Forms.Panel
    Friend WithEvents btnClearItem As System.Windows.Forms.Button
    Friend WithEvents lblDelCusts As System.Windows.Forms.Label
    Friend WithEvents lblDelPCode As System.Windows.Forms.Label
    Friend WithEvents lblCustsPCode As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnUpdateItems As System.Windows.Forms.Button
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents pSOFilter As System.Windows.Forms.Panel
    Friend WithEvents pSOrds As System.Windows.Forms.Panel
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents pSOSummary As System.Windows.Forms.Panel
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtSO As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents rbDelDate As System.Windows.Forms.RadioButton
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label

End Class
