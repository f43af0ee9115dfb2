Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

#Region "Shared Variables"

    ''' <summary>
    ''' Public rather than Friend, so code outside this assembly can reach this column header.
    ''' Changing it to Friend hides it from that code.
    ''' </summary>
    Public WithEvents rRouting As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Public like rRouting, and visible outside the assembly for the same reason.
    ''' </summary>
    Public WithEvents rcRouting As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Public, unlike the other range-level columns, so it is the only one of them visible outside
    ''' the assembly.
    ''' </summary>
    Public WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader

#End Region

End Class
