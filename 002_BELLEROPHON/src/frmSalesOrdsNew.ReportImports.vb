Imports ADODB
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

End Class
