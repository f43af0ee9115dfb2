' Stand-in for the DevExpress control library: DevExpress.XtraPrinting printing system and links. A
' link turns a control (a grid, a chart, a rich text box) into document pages; the printing system
' keeps the pages of the last link built and prints or previews them through Windows Forms printing.
Imports System.Drawing.Imaging

Namespace DevExpress.XtraPrinting

    Public Enum VerticalContentSplitting
        Exact
        Smart
    End Enum

    Public Enum ImageExportMode
        SingleFile
        SingleFilePageByPage
    End Enum

    Public Class ImageExportOptions
        Public Property Format As ImageFormat = ImageFormat.Png
        Public Property ExportMode As ImageExportMode
    End Class

    Public Class ExportOptions
        Public ReadOnly Property Image As New ImageExportOptions
    End Class

    ' Collects what a link's header handler draws.
    Public Class BrickGraphics
        Friend ReadOnly Page As New DocPage
        ''' <summary>
        ''' Kept but never drawn with in this stub; DevExpress uses it for the borders of the bricks
        ''' drawn after it.
        ''' </summary>
        Public Property BorderColor As Color
        Public Property Font As Font = New Font("Arial", 9.75F)

        Public Sub DrawString(text As String, rect As RectangleF)
            Page.AddText(text, rect, Font)
        End Sub

        Public Function MeasureString(text As String) As SizeF
            Using bmp As New Bitmap(1, 1), g = Graphics.FromImage(bmp)
                Dim s = g.MeasureString(If(text, ""), Font)
                Return New SizeF(s.Width * 100 / g.DpiX, s.Height * 100 / g.DpiY)
            End Using
        End Function
    End Class

    Public Class CreateAreaEventArgs
        Inherits EventArgs
        Friend Sub New(graph As BrickGraphics)
            Me.Graph = graph
        End Sub
        Public ReadOnly Property Graph As BrickGraphics
    End Class

    Public Class LinkCollection
        Inherits List(Of Link)
        Public Overloads Sub AddRange(items As Object())
            For Each o In items
                Add(DirectCast(o, Link))
            Next
        End Sub
    End Class

    Public Class Link
        Inherits Component

        Public Event CreateDetailHeaderArea(sender As Object, e As CreateAreaEventArgs)

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property ImageStream As Object
        ''' <summary>
        ''' Neither PaperKind nor CustomPaperSize is read: MakePages always starts from the default
        ''' page size, turned for Landscape, whereas in DevExpress the paper kind sets the page
        ''' size.
        ''' </summary>
        Public Property PaperKind As System.Drawing.Printing.PaperKind = System.Drawing.Printing.PaperKind.A4
        Public Property CustomPaperSize As Size
        Public Property Landscape As Boolean
        Public Property Margins As New System.Drawing.Printing.Margins(100, 100, 100, 100)
        Public Property VerticalContentSplitting As VerticalContentSplitting
        Public Property PrintingSystem As PrintingSystem

        ' Builds the link's pages and hands them to its printing system.
        Public Sub CreateDocument()
            Dim pages = MakePages()
            If PrintingSystem IsNot Nothing Then PrintingSystem.Pages = pages
        End Sub

        Friend Function MakePages() As DocPages
            Dim pages As New DocPages With {.Landscape = Landscape}
            If Landscape Then pages.PageSize = New Size(pages.PageSize.Height, pages.PageSize.Width)
            Dim area As New RectangleF(Margins.Left, Margins.Top, pages.PageSize.Width - Margins.Left - Margins.Right, pages.PageSize.Height - Margins.Top - Margins.Bottom)
            Dim header As New BrickGraphics
            ' Only this header event is raised; DevExpress links also raise events for the report
            ' header, detail, footer and marginal areas, which this stub does not declare.
            RaiseEvent CreateDetailHeaderArea(Me, New CreateAreaEventArgs(header))
            Dim page As New DocPage
            Dim y = area.Top
            For Each s In header.Page.Steps
                s.Bounds.Offset(area.Left, area.Top)
                page.Steps.Add(s)
                y = Math.Max(y, s.Bounds.Bottom)
            Next
            pages.Add(page)
            Fill(pages, area, y)
            Return pages
        End Function

        ' Adds the link's own content below y, starting new pages as needed; returns where it ended.
        Friend Overridable Function Fill(pages As DocPages, area As RectangleF, y As Single) As Single
            Return y
        End Function

        ' Places an image at the width of the area, across as many pages as it needs.
        Friend Shared Function FillImage(pages As DocPages, area As RectangleF, y As Single, img As Bitmap) As Single
            If img Is Nothing Then Return y
            Dim scale = Math.Min(1.0F, area.Width / (img.Width * 100.0F / 96))
            Dim h = img.Height * 100.0F / 96 * scale, w = img.Width * 100.0F / 96 * scale
            If y + h > area.Bottom AndAlso y > area.Top Then pages.Add(New DocPage) : y = area.Top
            pages(pages.Count - 1).AddImage(img, New RectangleF(area.Left, y, w, h))
            Return y + h
        End Function

        ' Places text line by line, starting new pages as needed.
        Friend Shared Function FillText(pages As DocPages, area As RectangleF, y As Single, text As String, font As Font) As Single
            Dim lineH = font.GetHeight(100)
            For Each line In If(text, "").Replace(vbCrLf, vbLf).Split(ChrW(10))
                If y + lineH > area.Bottom Then pages.Add(New DocPage) : y = area.Top
                pages(pages.Count - 1).AddText(line, New RectangleF(area.Left, y, area.Width, lineH), font)
                y += lineH
            Next
            Return y
        End Function
    End Class

    Public Class PrintableComponentLink
        Inherits Link
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property Component As Object

        ' A control is printed as it looks on screen.
        Friend Overrides Function Fill(pages As DocPages, area As RectangleF, y As Single) As Single
            ' The control is printed as a bitmap of its screen look, unlike DevExpress, which has
            ' an IPrintable component lay out its own printed content, such as all of a grid's
            ' rows.
            Dim c = TryCast(Component, System.Windows.Forms.Control)
            If c Is Nothing OrElse c.Width <= 0 OrElse c.Height <= 0 Then Return y
            Dim bmp As New Bitmap(c.Width, c.Height)
            c.DrawToBitmap(bmp, New Rectangle(0, 0, c.Width, c.Height))
            Return FillImage(pages, area, y, bmp)
        End Function
    End Class

    Public Class PrintingSystem
        Inherits Component
        Implements ISupportInitialize

        Friend Pages As New DocPages

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Links As New LinkCollection
        Public Property ContinuousPageNumbering As Boolean

        ' A preview window of the pages built last.
        Public ReadOnly Property PreviewFormEx As Form
            Get
                Return PrintJob.PreviewForm(Pages)
            End Get
        End Property

        Public Sub Print()
            PrintJob.Print(Pages)
        End Sub

        Public Sub PrintDlg()
            PrintJob.PrintWithDialog(Pages)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
