' Declares the controls of a Windows Forms window with a top panel, a left panel holding a tab
' page of order filters (type combo boxes, order text boxes, a date range and a refresh button),
' an order list view with a count label, and a main panel. The form paints its own gradient
' background and releases its component container when disposed.
Imports ADODB
Imports System
Imports System.Drawing
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Windows.Forms

Partial Public Class frmMulVan
    Inherits System.Windows.Forms.Form

    Dim bDoOnce As Boolean = False

    Friend WithEvents btnAddMulls As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pLeft As System.Windows.Forms.Panel
    Friend WithEvents tcMullVan As System.Windows.Forms.TabControl
    Friend WithEvents tpVen As System.Windows.Forms.TabPage
    Friend WithEvents pOpts As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboxMainType As System.Windows.Forms.ComboBox
    Friend WithEvents txtFindOrder As System.Windows.Forms.TextBox
    Friend WithEvents txtSO As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents cboxOrdType As System.Windows.Forms.ComboBox
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnRefreshList As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pList As System.Windows.Forms.Panel
    Friend WithEvents lviewFactOrders As System.Windows.Forms.ListView
    Friend WithEvents OrderNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents Colour As System.Windows.Forms.ColumnHeader
    Friend WithEvents ActDelDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblOrderCount As System.Windows.Forms.Label
    Friend WithEvents pMain As System.Windows.Forms.Panel

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Any error from here on is skipped, so a failure while building the brush or filling
        ' leaves only the default background that MyBase painted.
        On Error Resume Next
        ' The gradient runs from white to the shared colour in s3GBCode; FromArgb throws if any of
        ' the three components is outside 0–255.
        Dim gradientBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, System.Drawing.Color.White, System.Drawing.Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is set, the fill is skipped, but the brush is still created and then
        ' released.
        If Not s3GBCode.bRemote Then
            e.Graphics.FillRectangle(gradientBrush, Me.ClientRectangle)
        End If
        ' Runs whether or not the fill happened, so the GDI+ brush is released on every paint.
        gradientBrush.Dispose()
    End Sub

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose call passes True, so the components container is released only
        ' then, not from finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed on both paths.
        MyBase.Dispose(disposing)
    End Sub

End Class
