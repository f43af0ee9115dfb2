Imports System.Data.SqlClient
Imports ADODB
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic
Imports System.Net.Mail

Partial Public Class frmHelpdesk
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
