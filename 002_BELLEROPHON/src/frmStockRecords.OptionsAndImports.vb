Option Explicit On
Imports System.Data.OleDb
Imports BELLEROPHON.GlobalDeclarations
Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

End Class
