' When the form is disposed, it resets one flag on myMum, chosen by forboolflag, and ignores any
' exception raised while doing so.
Imports IDAutomation.Windows.Forms
Imports System.Drawing.Printing

Partial Public Class frmMachines
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declaration"

   Private Sub frmMachines_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
      Try
         ' False resets bMyMachines and true resets bmysawqueue.
         If Not forboolflag Then
            myMum.bMyMachines = False
         ElseIf forboolflag Then
            myMum.bmysawqueue = False
         End If
      Catch ex As Exception
      End Try
   End Sub

#End Region

End Class
