' Stand-in for the DevExpress control library: DevExpress.XtraGrid.Views.Card. A card view shows
' each row as a card; here the cards are the rows of a table, the row indicator being the card's
' caption.
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Views.Card

    Public Class CardCaptionCustomDrawEventArgs
        Inherits EventArgs
        Public Sub New(graphics As Graphics, bounds As Rectangle, rowHandle As Integer)
            Me.Graphics = graphics : Me.Bounds = bounds : Me.RowHandle = rowHandle
            Cache = New DevExpress.Utils.Drawing.GraphicsCache(graphics)
        End Sub
        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property Cache As DevExpress.Utils.Drawing.GraphicsCache
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
        Public Property Handled As Boolean
    End Class

    Public Class CardView
        Inherits ColumnView

        Public Property FocusedCardTopFieldIndex As Integer

        Public Event CustomDrawCardCaption(sender As Object, e As CardCaptionCustomDrawEventArgs)
        Public Event CustomDrawCardFieldValue(sender As Object, e As RowCellCustomDrawEventArgs)

        Friend Overrides Sub SyncOptions()
            ' The field captions are a card view's column headers: both settings agree, or each paint
            ' would switch the headers and paint again.
            OptionsView.ShowColumnHeaders = OptionsView.ShowFieldCaptions
            MyBase.SyncOptions()
            If Surface IsNot Nothing AndAlso Surface.ColumnHeadersVisible <> OptionsView.ShowFieldCaptions Then Surface.ColumnHeadersVisible = OptionsView.ShowFieldCaptions
        End Sub

        Protected Overrides ReadOnly Property ShowHeaders As Boolean
            Get
                Return True
            End Get
        End Property

        ' The caption is the text of the card's row indicator.
        Public Function GetCardCaption(rowHandle As Integer) As String
            If Surface Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= Surface.RowCount Then Return ""
            Return CStr(Surface.Rows(rowHandle).HeaderCell.Value)
        End Function

        Friend Overrides Sub PaintCell(e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 Then Return
            If e.ColumnIndex >= 0 Then CustomPaint(e, Sub(a) RaiseEvent CustomDrawCardFieldValue(Me, a)) : Return
            Dim args As New CardCaptionCustomDrawEventArgs(e.Graphics, e.CellBounds, e.RowIndex)
            RaiseEvent CustomDrawCardCaption(Me, args)
            If args.Handled Then e.Handled = True
        End Sub
    End Class

End Namespace
