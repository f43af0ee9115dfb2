' On disposal the form aborts thread t and clears myDad.bRepTool; GetUserName reads the current
' user's full name from s3STAFF through myDad's OleDb connection.
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors.Controls
Imports System.Threading
Imports DevExpress.XtraPrinting

Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

    Public Shared blnLoaded As Boolean = False

    Private Sub frmReports2_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        t.Abort()
        myDad.bRepTool = False
    End Sub
    Public Function GetUserName() As String

        Dim SQLcomm As String = "SELECT FORENAME + ' ' + SURNAME AS [NAME] FROM s3STAFF WHERE USERID=?"

        Dim comm As New OleDb.OleDbCommand

        With comm
            .CommandText = SQLcomm
            .Connection = myDad.myOleConnection
            ' OleDb binds parameters by position, so this value fills the single ? placeholder.
            .Parameters.AddWithValue("?", myDad.UserId)
        End With
        ' The connection must already be open; ExecuteScalar returns the first row's first column,
        ' or Nothing if no staff row matches.
        Dim strName As String = comm.ExecuteScalar
        Return strName

    End Function


End Class
