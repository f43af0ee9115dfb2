' Paints the form's background with a diagonal gradient from white to the colour built from
' stdCRed, stdCGreen and stdCBlue, skipping the fill when bRemote is set. It also builds the
' designer components and releases them on dispose, and keeps print-state fields.
Imports System.Drawing.Printing
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraCharts.Printing
Imports DevExpress.XtraCharts.Designer

Partial Public Class frmFactOrders2
    Inherits System.Windows.Forms.Form

    Private sortColumn As Integer = -1
    Public myPrintDown As Short = 10
    Public myPrintOrderNo As String = ""
    Public myPrintMode As String = ""
    'gestione multipag
    Public myPrintMorePages As Boolean = False
    Public myPrintStart As Short = 0

    Public myPrintPageNo As Short = 1

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Errors from here on are skipped, so painting continues even if building or filling the
        ' brush fails.
        On Error Resume Next

        Dim lineargr As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, _
        System.Drawing.Color.White, _
        System.Drawing.Color.FromArgb(stdCRed, stdCGreen, stdCBlue), _
        System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is true, only the base background drawn above remains.
        If Not (bRemote) Then
            e.Graphics.FillRectangle(lineargr, Me.ClientRectangle)
        End If
        ' A new brush is made on every paint, so each one is released here.
        lineargr.Dispose()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' Components may be Nothing when the designer created none.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
