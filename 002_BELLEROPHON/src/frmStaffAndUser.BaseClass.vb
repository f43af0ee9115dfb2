Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Controls
Imports BELLEROPHON.GlobalUtilities
Imports BELLEROPHON.GlobalMessages
Imports BELLEROPHON.GlobalSQL
Imports BELLEROPHON.GlobalStrings
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid


Partial Public Class frmStaffAndUser
    Inherits DevExpress.XtraEditors.XtraForm

End Class
