#Region " FrmCustomers Class "

Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

#Region " Member Vars "

#End Region 'Member Vars 


End Class

#End Region 'FrmCustomers Class
