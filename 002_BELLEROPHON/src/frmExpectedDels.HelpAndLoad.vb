' On load, every control nested at any depth gets DoHelp attached to its MouseHover event, so
' hovering over a control raises the help routine.
Option Explicit On 

Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Partial Public Class frmExpectedDels
    Inherits System.Windows.Forms.Form

    Private Sub ItterateControls(ParentCont As System.Windows.Forms.Control)

        For Each ctrl As System.Windows.Forms.Control In ParentCont.Controls
            ' Containers recurse before getting their own handler, so children are wired first.
            If ctrl.Controls.Count > 0 Then
                ItterateControls(ctrl)
            End If
            Try
                AddHandler ctrl.MouseHover, AddressOf DoHelp

            Catch ex As Exception
            End Try
        Next

    End Sub


    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Starting at the form reaches all its descendants.
        ItterateControls(Me)

    End Sub

   
End Class
