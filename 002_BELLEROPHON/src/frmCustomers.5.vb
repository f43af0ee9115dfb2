Imports DevExpress.XtraReports.UI
Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region
End Class
