' Sets up the form by gating the xtpBoxMaint tab on user access, and on disposal clears
' myMum.bFOCOLL1 and calls DelUserScreen with the form's Tag.
Imports DevExpress.XtraEditors

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.Data.Filtering

Partial Public Class frmBoxColl
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmBoxColl_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bFOCOLL1 = False
        Catch s As Exception

        End Try


        ' A separate Try lets this cleanup still run if clearing the flag throws.
        Try
            DelUserScreen(Me.Tag, myDad, 0)

        Catch myException As Exception

        End Try
    End Sub

    Public Sub FormStart()
        If CanUserAccessNew(myDad, Me.Name, Me.xtpBoxMaint.Name, myDad.UserId.ToString, False, False) = False Then
            ' Disposing the tab removes it for users without access.
            Me.xtpBoxMaint.Dispose()
        End If

        PopNewBoxTypes()
        ' Index -1 leaves no rgTick option selected.
        rgTick.SelectedIndex = -1
    End Sub
End Class
