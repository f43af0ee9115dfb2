' Gives the form a diagonal gradient background and handles its creation and disposal; the
' background is shaded from white to the colour in stdCRed, stdCGreen and stdCBlue, drawn over the
' base background unless bRemote is set.
Imports System
Imports System.Data.SqlClient

Imports System.Drawing.Color
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Math
Imports System.ComponentModel

Imports Microsoft.Win32
Imports IDAutomation.LinearBarCode
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraNavBar
Imports ADODB

Partial Public Class frmPOMy
    Inherits System.Windows.Forms.Form

#Region "frmPOMy code"

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' Any error while building or using the brush, such as a zero-size client area when
        ' minimised, is skipped and painting continues.
        On Error Resume Next
        Dim PaintBrush As LinearGradientBrush = New LinearGradientBrush(Me.ClientRectangle, White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        ' When bRemote is true, only the base background shows; the brush is still created and
        ' disposed.
        If Not bRemote Then
            e.Graphics.FillRectangle(PaintBrush, Me.ClientRectangle)
        End If
        PaintBrush.Dispose()
    End Sub
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not from the finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region
End Class
