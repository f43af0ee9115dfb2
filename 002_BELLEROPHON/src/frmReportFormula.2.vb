Partial Public Class frmReportFormula
    Inherits DevExpress.XtraEditors.XtraForm

End Class
