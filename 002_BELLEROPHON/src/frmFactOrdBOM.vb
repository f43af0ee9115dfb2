' A Windows Forms form that declares the controls for a list view, a drawing picture box, and edge
' and groove labels and picture boxes, paints its own gradient background, and releases its
' component container on disposal. Construction runs InitializeComponent before any control field
' is used, and painting rebuilds the gradient brush on every call so it always matches the current
' client area.
Partial Public Class frmFactOrdBOM
    Inherits System.Windows.Forms.Form

    Public MainForm As Form
    Public myDad As frmBellerophon
    Friend WithEvents pbDrawing As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lNoImage As System.Windows.Forms.Label
    Friend WithEvents lLongDesc As System.Windows.Forms.Label
    Friend WithEvents lvBOM As System.Windows.Forms.ListView
    Public WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lbl_GROOVE_4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_GROOVE_1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_GROOVE_2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_GROOVE_3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_EDGE_4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_EDGE_1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_EDGE_2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_EDGE_3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader

    Public myStockID As Long

    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents pStruct As System.Windows.Forms.Panel
    Friend WithEvents pbTopEdge As System.Windows.Forms.PictureBox
    Friend WithEvents pbRightEdge As System.Windows.Forms.PictureBox
    Friend WithEvents pbLeftEdge As System.Windows.Forms.PictureBox
    Friend WithEvents pbBottomEdge As System.Windows.Forms.PictureBox
    Friend WithEvents pbTopGroove As System.Windows.Forms.PictureBox
    Friend WithEvents pbLeftGroove As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' The base background is painted first, then a diagonal gradient from white (upper right) to
    ''' the colour built from stdCRed, stdCGreen and stdCBlue (lower left) covers the whole client
    ''' rectangle.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Errors are skipped so painting never throws: a zero-size client rectangle (e.g. when
        ' minimized) makes the brush constructor fail, and colour parts outside 0 to 255 make
        ' FromArgb fail, leaving only the base background.
        On Error Resume Next
        Dim grBrush As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(grBrush, Me.ClientRectangle)
        ' A new brush is made per paint because the rectangle can change size, so each one is
        ' disposed here to release its GDI+ handle.
        grBrush.Dispose()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not from the finalizer
        ' path.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed in both cases.
        MyBase.Dispose(disposing)
    End Sub

End Class
