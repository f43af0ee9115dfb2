Imports System.Data.SqlClient
Imports DevExpress.XtraReports
Imports DevExpress.XtraTreeList.Nodes

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	''' <summary>
	''' This view is Private, unlike the Friend fields beside it, so only code inside frmReports2
	''' can reach it. Other classes in the assembly can reach the Friend fields directly.
	''' </summary>
	Private WithEvents gridviewSelection As DevExpress.XtraGrid.Views.Grid.GridView
#End Region

End Class
