Option Strict Off
Option Explicit On 

Imports DevExpress.XtraEditors
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmReportStore
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

End Class
