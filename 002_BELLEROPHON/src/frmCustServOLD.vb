Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraScheduler.UI

Partial Friend Class frmCustServOLD
    Inherits DevExpress.XtraEditors.XtraForm
End Class
