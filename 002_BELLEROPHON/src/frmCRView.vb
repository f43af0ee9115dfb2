' Brings the Crystal Reports engine types into scope for frmCRView.
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmCRView

End Class
