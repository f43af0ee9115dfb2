Imports ADODB
Imports System
Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public, unlike most neighbours, so this column is reachable from outside the assembly.
    ''' Narrowing it to Friend changes the form's public surface.
    ''' </summary>
    Public WithEvents rRouting As System.Windows.Forms.ColumnHeader
    Public WithEvents rcRouting As System.Windows.Forms.ColumnHeader
    Public WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader

End Class
