Partial Public Class frmGoodsIn
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btUpdate As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tbLINEID As System.Windows.Forms.TextBox
    Friend WithEvents tbDOne As System.Windows.Forms.TextBox
    Friend WithEvents Barcode1 As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents lFont As System.Windows.Forms.Label
    Friend WithEvents lFont2 As System.Windows.Forms.Label
    Friend WithEvents btPrint As System.Windows.Forms.Button
    Friend WithEvents tbReq As System.Windows.Forms.TextBox
    Friend WithEvents tbPrev As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btClear As System.Windows.Forms.Button
    Friend WithEvents cbReason As System.Windows.Forms.ComboBox
    Friend WithEvents lbReason As System.Windows.Forms.Label
    Friend WithEvents cbREASONSSYSID As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents chOutstanding As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        ' this draws a cool graduated colour background
        Dim lGB As New System.Drawing.Drawing2D.LinearGradientBrush( _
        Me.ClientRectangle, Color.White, Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), _
        Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(lGB, Me.ClientRectangle)
        lGB.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents tcGoodsIn As System.Windows.Forms.TabControl
    Friend WithEvents tpDispatchNotes As System.Windows.Forms.TabPage
    Friend WithEvents tpSelectedNote As System.Windows.Forms.TabPage
    Friend WithEvents tpUpdate As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pPOItems As System.Windows.Forms.Panel
    Friend WithEvents lviewItems As System.Windows.Forms.ListView
    Friend WithEvents lblPOItemHeading As System.Windows.Forms.Label
    Friend WithEvents pPOMain As System.Windows.Forms.Panel
    Friend WithEvents ilistSmall As System.Windows.Forms.ImageList
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblPOMainHeading As System.Windows.Forms.Label
    Private WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pPOList As System.Windows.Forms.Panel
    Friend WithEvents lviewPOList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblListHead As System.Windows.Forms.Label
    Friend WithEvents pPOSearch As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtFindPO As System.Windows.Forms.TextBox
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents tbTime As System.Windows.Forms.TextBox
    Friend WithEvents tbRecBy As System.Windows.Forms.TextBox
    Friend WithEvents tbSup As System.Windows.Forms.TextBox
    Friend WithEvents tbDispatch As System.Windows.Forms.TextBox
#End Region


End Class
