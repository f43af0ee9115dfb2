Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Partial Public Class frmRanges
    Inherits System.Windows.Forms.Form

    Dim sCustName As String = ""
    Dim bAvailChanged As Boolean = False
    Dim myRangeImage As Boolean = False
    Dim busyflag As Boolean = False

#Region " Windows Form Designer generated code "

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Errors are skipped rather than raised. A zero-sized client area, as when minimized,
        ' makes the brush constructor throw, and so do colour parts outside 0 to 255. The base
        ' background then stays.
        On Error Resume Next
        Dim aBrush As New LinearGradientBrush(Me.ClientRectangle, System.Drawing.Color.White, System.Drawing.Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        ' Remote sessions keep the plain base background and get no gradient.
        If bRemote = False Then
            e.Graphics.FillRectangle(aBrush, Me.ClientRectangle)
        End If

        ' The brush is made even when it is not used, so it is released on every path.
        aBrush.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not from the finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

#End Region

End Class
