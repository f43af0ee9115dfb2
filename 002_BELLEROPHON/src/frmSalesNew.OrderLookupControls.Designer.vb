Imports System.Data.SqlClient
Imports System.math
Imports Bellerophon.SubForms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls


Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly. WithEvents lets
    ''' handlers bind through Handles clauses, and assigning a different control to a field moves
    ''' those handlers to the new instance.
    ''' </summary>
    Friend WithEvents txtSourceDetail As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each lookup button is declared just before the text box that shares its suffix, for example
    ''' btnLUCustAge with txtCustAge.
    ''' </summary>
    Friend WithEvents btnLUCustAge As System.Windows.Forms.Button
    Friend WithEvents txtCustAge As System.Windows.Forms.TextBox
    Friend WithEvents btnLULevel1 As System.Windows.Forms.Button
    Friend WithEvents txtLevel1 As System.Windows.Forms.TextBox
    Friend WithEvents btnLULevel2 As System.Windows.Forms.Button
    Friend WithEvents txtLevel2 As System.Windows.Forms.TextBox
    Friend WithEvents btnLULevel3 As System.Windows.Forms.Button
    Friend WithEvents txtLevel3 As System.Windows.Forms.TextBox
    Friend WithEvents btnLULevel4 As System.Windows.Forms.Button
    Friend WithEvents txtLevel4 As System.Windows.Forms.TextBox
    Friend WithEvents btnLUFOC2 As System.Windows.Forms.Button
    Friend WithEvents txtFOC2 As System.Windows.Forms.TextBox
    Friend WithEvents btnLUFOC1 As System.Windows.Forms.Button
    Friend WithEvents txtFOC1 As System.Windows.Forms.TextBox
    Friend WithEvents btnLULevel7 As System.Windows.Forms.Button
    Friend WithEvents txtLevel7 As System.Windows.Forms.TextBox
    Friend WithEvents btnLULevel6 As System.Windows.Forms.Button
    Friend WithEvents txtLevel6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Visual Basic identifiers are case-insensitive, so the lowercase l in btnLUlevel5 does not
    ''' change how it is referenced.
    ''' </summary>
    Friend WithEvents btnLUlevel5 As System.Windows.Forms.Button
    Friend WithEvents txtLevel5 As System.Windows.Forms.TextBox
    Friend WithEvents cboxContactTitleDel As System.Windows.Forms.ComboBox

    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnLUItemCarc As System.Windows.Forms.Button
    Friend WithEvents txtItemCarcass As System.Windows.Forms.TextBox
    Friend WithEvents btnLUItemRange As System.Windows.Forms.Button
    Friend WithEvents txtItemRange As System.Windows.Forms.TextBox
    Friend WithEvents btnLUItemHandle As System.Windows.Forms.Button
    Friend WithEvents txtItemHandle As System.Windows.Forms.TextBox
    ''' <summary>
    ''' SYSID is a ListView column header object, not a stored identifier value.
    ''' </summary>
    Friend WithEvents SYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents txtItemNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblListPrice As System.Windows.Forms.Label
    Friend WithEvents cmsItems As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pItemNotes As System.Windows.Forms.Panel
    Friend WithEvents txtViewItemNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnCloseItemNotes As System.Windows.Forms.Button
    Friend WithEvents lblItemNotes As System.Windows.Forms.Label
    Friend WithEvents pOrdItemsPrice As System.Windows.Forms.Panel
    Friend WithEvents lvItemsPrice As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader

End Class
