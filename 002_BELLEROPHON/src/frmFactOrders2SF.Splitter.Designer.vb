Partial Public Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unlike the other fields, Splitter1 is Private, so only code in this class can reach it.
    ''' </summary>
    Private WithEvents Splitter1 As System.Windows.Forms.Splitter

End Class
