Partial Class frmSalesNew
    Inherits System.Windows.Forms.Form

    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Splitter5 As System.Windows.Forms.Splitter
    Friend WithEvents pOrderPrices As System.Windows.Forms.Panel
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents txtTotList As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents txtNoOfItems As System.Windows.Forms.TextBox
    Friend WithEvents lblITEMTYPEID As System.Windows.Forms.Label
    Friend WithEvents pExtraPricing As System.Windows.Forms.Panel
    Friend WithEvents cboxVATFloor As System.Windows.Forms.ComboBox
    Friend WithEvents cboxVATFit As System.Windows.Forms.ComboBox
    Friend WithEvents cboxVATTile As System.Windows.Forms.ComboBox
    Friend WithEvents cboxVATAppl As System.Windows.Forms.ComboBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents cboxVATFurn As System.Windows.Forms.ComboBox
    Friend WithEvents txtEnv As System.Windows.Forms.TextBox
    Friend WithEvents txtFloor As System.Windows.Forms.TextBox
    Friend WithEvents txtFit As System.Windows.Forms.TextBox
    Friend WithEvents txtTile As System.Windows.Forms.TextBox
    Friend WithEvents txtVATAppl As System.Windows.Forms.TextBox
    Friend WithEvents txtFurn As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents cboxVATCover As System.Windows.Forms.ComboBox
    Friend WithEvents txtCover As System.Windows.Forms.TextBox
    Friend WithEvents cboxVATLoad As System.Windows.Forms.ComboBox
    Friend WithEvents txtLoad As System.Windows.Forms.TextBox
    Friend WithEvents cboxVATCarri As System.Windows.Forms.ComboBox
    Friend WithEvents txtCarri As System.Windows.Forms.TextBox
    Friend WithEvents cboxVATPartP As System.Windows.Forms.ComboBox
    Friend WithEvents txtPartP As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader41 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader42 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader43 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader44 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader45 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader46 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader47 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents btnLUOrderProgress As System.Windows.Forms.Button
    Friend WithEvents btnLUOrderStatus As System.Windows.Forms.Button
    Friend WithEvents btnLUOutlets As System.Windows.Forms.Button
    Friend WithEvents btnRefreshPrices As System.Windows.Forms.Button
    Friend WithEvents btnUpdatePricing As System.Windows.Forms.Button
    Friend WithEvents pItemTotals As System.Windows.Forms.Panel
    Private components As System.ComponentModel.IContainer
    Public MainForm As Form
    Public mymum1 As frmSalesOrders
    Private myDefForm, myCollForm As Form
    Private bDefAdded, bCollAdded As Boolean
    Private chgSalesPerson, chgContactPerson, chgDefRange, chgDefCarcass, chgDefHandle, chgSourceMaster, chgSourceDetail, chgCustAge, chgOrdStatus, chgOrdProgress As Boolean
    Private chgLevel1, chgLevel2, chgLevel3, chgLevel4, chgLevel5, chgLevel6, chgLevel7, chgFOC1, chgFOC2 As Boolean
    Private arrTITLE() As TITLE
    Private arrRANGES() As RANGES
End Class
