' Wires hover help onto every control of the form: on load, outside Debug builds, handlers are
' attached recursively, and each hover passes the form name, control name, myDad and a caption to
' s3GBCode.ShowHelp.
Imports ADODB
Imports System.Drawing.Printing
Imports System.Math
Imports System.Deployment
Imports System.Deployment.Application
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.web.mail

Partial Public Class frmDispNotes
    Inherits System.Windows.Forms.Form

#Region "Help"
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim hText As String
        Try
            ' Late-bound read, so a sender without a Text property throws and falls back to
            ' "Help".
            hText = CStr(sender.text)
        Catch ex As Exception
            hText = "Help"
        End Try
        If hText = "" Then hText = "Help"
        s3GBCode.ShowHelp(Me.Name, CStr(sender.Name), myDad, hText, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim cont As Control
        For Each cont In ParentCont.Controls
            ' Recursion reaches nested containers, and each container also gets its own handler.
            If cont.Controls.Count > 0 Then ItterateControls(cont)
            Try
                AddHandler cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub
#End Region
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
#If Not Debug Then
    ' Only compiled when the Debug constant is not defined.
    ItterateControls(Me)
#End If
    End Sub
End Class
