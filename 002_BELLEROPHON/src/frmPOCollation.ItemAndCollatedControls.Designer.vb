Partial Public Class frmPOCollation
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents lets any procedure with a Handles clause on one of these fields be hooked to the
    ''' control the field holds. Assigning a new control to the field moves those handlers to it,
    ''' and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents TickAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnTickAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsItems As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewItemNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tpItems As System.Windows.Forms.TabPage
    Friend WithEvents pSuppItems As System.Windows.Forms.Panel
    Friend WithEvents lviewSuppItems As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pItems As System.Windows.Forms.Panel
    Friend WithEvents pNotes As System.Windows.Forms.Panel
    Friend WithEvents lblItemNotes As System.Windows.Forms.Label
    Friend WithEvents btCloseNotes As System.Windows.Forms.Button
    Friend WithEvents txtItemNotes As System.Windows.Forms.TextBox
    Friend WithEvents lviewItems As System.Windows.Forms.ListView
    ''' <summary>
    ''' Renaming Qty, Code, Description, StockID, SYSID or RANGEID renames the field itself, so
    ''' every reference by that name must change with it.
    ''' </summary>
    Friend WithEvents Qty As System.Windows.Forms.ColumnHeader
    Friend WithEvents Code As System.Windows.Forms.ColumnHeader
    Friend WithEvents Description As System.Windows.Forms.ColumnHeader
    Friend WithEvents StockID As System.Windows.Forms.ColumnHeader
    Friend WithEvents SYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Splitter6 As System.Windows.Forms.Splitter
    Friend WithEvents RANGEID As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pSummary As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lviewSummary As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A Handles clause compiles only against a WithEvents field, so removing WithEvents from a
    ''' field such as btnCollate, btGeneratePO or btnShowAppl fails every handler that names it.
    ''' </summary>
    Friend WithEvents btnCollate As System.Windows.Forms.Button
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btGeneratePO As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnShowAppl As System.Windows.Forms.Button
    Friend WithEvents tpCollated As System.Windows.Forms.TabPage
    Friend WithEvents tcCollated As System.Windows.Forms.TabControl
    Friend WithEvents tpCommercial As System.Windows.Forms.TabPage
    Friend WithEvents tpRetail As System.Windows.Forms.TabPage
    Friend WithEvents pCommItems As System.Windows.Forms.Panel
    Friend WithEvents lviewCommItems As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader37 As System.Windows.Forms.ColumnHeader
#End Region

End Class
