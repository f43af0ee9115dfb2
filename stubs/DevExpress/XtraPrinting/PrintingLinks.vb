' Stand-in for the DevExpress control library: DevExpress.XtraPrintingLinks (links that put several links,
' or a rich text box's text, on pages).

Namespace DevExpress.XtraPrintingLinks

    Public Class CompositeLink
        Inherits DevExpress.XtraPrinting.Link
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public ReadOnly Property Links As New DevExpress.XtraPrinting.LinkCollection
        Public Property BreakSpace As Integer

        ' The links one after the other, BreakSpace apart.
        Friend Overrides Function Fill(pages As DevExpress.XtraPrinting.DocPages, area As RectangleF, y As Single) As Single
            For Each l In Links
                y = l.Fill(pages, area, y) + BreakSpace
            Next
            Return y
        End Function
    End Class

    Public Class RichTextBoxLink
        Inherits DevExpress.XtraPrinting.Link

        Public Property RichTextBox As RichTextBox

        Friend Overrides Function Fill(pages As DevExpress.XtraPrinting.DocPages, area As RectangleF, y As Single) As Single
            If RichTextBox Is Nothing Then Return y
            Return FillText(pages, area, y, RichTextBox.Text, RichTextBox.Font)
        End Function
    End Class

End Namespace
