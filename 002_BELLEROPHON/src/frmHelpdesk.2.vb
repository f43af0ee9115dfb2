Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmHelpdesk
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

End Class
