Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports BELLEROPHON.clsGlobal

Partial Public Class frmHelpdesk
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

End Class
