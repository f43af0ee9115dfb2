#Region " Imports "

Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Layout
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Math
Imports System.Drawing.Drawing2D

#End Region

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' ColumnHeader1 and ColumnHeader2 are Public while the other controls are Friend. Changing
    ''' their access changes whether code outside this assembly can reach them.
    ''' </summary>
    Public WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Public WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader

#End Region

End Class
