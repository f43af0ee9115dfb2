' Stand-in for the DevExpress control library: the document side of DevExpress.XtraPrinting. A
' document is a list of pages of simple drawing steps (text, frames, images) in hundredths of an
' inch; it is printed and previewed through Windows Forms printing, drawn to an image, or written
' as a plain PDF file.
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace DevExpress.XtraPrinting

    Friend Class DocStep
        Public Bounds As RectangleF
        Public Text As String
        Public Font As Font
        Public Color As Color = Color.Black
        Public Image As Image
        Public Frame As Boolean
    End Class

    Friend Class DocPage
        Public ReadOnly Steps As New List(Of DocStep)

        Public Sub AddText(text As String, bounds As RectangleF, font As Font, Optional color As Color = Nothing)
            Steps.Add(New DocStep With {.Text = If(text, ""), .Bounds = bounds, .Font = font, .Color = If(color.IsEmpty, Color.Black, color)})
        End Sub
        Public Sub AddFrame(bounds As RectangleF)
            Steps.Add(New DocStep With {.Frame = True, .Bounds = bounds})
        End Sub
        Public Sub AddImage(image As Image, bounds As RectangleF)
            If image IsNot Nothing Then Steps.Add(New DocStep With {.Image = image, .Bounds = bounds})
        End Sub
    End Class

    ' Pages with their size (hundredths of an inch) and the printing, preview and export of them.
    Friend Class DocPages
        Inherits List(Of DocPage)
        Public PageSize As New Size(827, 1169)
        Public Landscape As Boolean
        Public Title As String = "Document"

        ' Draws one page; scale turns hundredths of an inch into the units of g (pixels, or
        ' hundredths of an inch on a printer page, where fonts keep their point size).
        Public Shared Sub Draw(g As Graphics, page As DocPage, scale As Single, Optional offset As PointF = Nothing, Optional printer As Boolean = False)
            Using fmt As New StringFormat With {.Trimming = StringTrimming.EllipsisCharacter}
                For Each s In page.Steps
                    Dim r As New RectangleF(offset.X + s.Bounds.X * scale, offset.Y + s.Bounds.Y * scale, s.Bounds.Width * scale, s.Bounds.Height * scale)
                    If s.Frame Then
                        g.DrawRectangle(Pens.Black, r.X, r.Y, r.Width, r.Height)
                    ElseIf s.Image IsNot Nothing Then
                        g.DrawImage(s.Image, r)
                    Else
                        Dim f = If(s.Font, SystemFonts.DefaultFont)
                        Using sized As New Font(f.FontFamily, f.SizeInPoints * scale * 100 / 72, f.Style, GraphicsUnit.Pixel), b As New SolidBrush(s.Color)
                            Dim use = If(printer, f, sized)
                            r.Height = Math.Max(r.Height, use.GetHeight(g))
                            g.DrawString(s.Text, use, b, r, fmt)
                        End Using
                    End If
                Next
            End Using
        End Sub

        ' A print document whose pages are these pages.
        Public Function MakeDocument() As PrintDocument
            Dim doc As New PrintDocument With {.DocumentName = Title}
            Try
                doc.DefaultPageSettings.Landscape = Landscape
            Catch ex As Exception
            End Try
            Dim index = 0
            AddHandler doc.BeginPrint, Sub(s, e) index = 0
            AddHandler doc.PrintPage, Sub(s, e)
                                          If index < Count Then Draw(e.Graphics, Me(index), 1, Nothing, True)
                                          index += 1
                                          e.HasMorePages = index < Count
                                      End Sub
            Return doc
        End Function

        ' All pages one under the other in one image at 96 dots an inch.
        Public Sub SaveImage(path As String, format As ImageFormat)
            Dim scale = 0.96F, w = CInt(PageSize.Width * scale), h = CInt(PageSize.Height * scale)
            Using bmp As New Bitmap(w, Math.Max(1, Count) * h), g = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                For i = 0 To Count - 1
                    Draw(g, Me(i), scale, New PointF(0, i * h))
                Next
                bmp.Save(path, If(format, ImageFormat.Png))
            End Using
        End Sub

        ' A PDF of the pages: each text in Helvetica at its place, frames as lines; images are left out.
        Public Sub SavePdf(path As String)
            Dim inv = CultureInfo.InvariantCulture, latin = Encoding.GetEncoding("iso-8859-1")
            Dim pw = PageSize.Width * 0.72, ph = PageSize.Height * 0.72
            Using ms As New MemoryStream
                Dim offsets As New List(Of Long)
                Dim write = Sub(s As String)
                                Dim b = latin.GetBytes(s)
                                ms.Write(b, 0, b.Length)
                            End Sub
                Dim obj = Sub(body As String)
                              offsets.Add(ms.Position)
                              write(offsets.Count & " 0 obj" & vbLf & body & vbLf & "endobj" & vbLf)
                          End Sub
                write("%PDF-1.4" & vbLf)
                Dim n = Math.Max(1, Count)
                Dim kids As New StringBuilder
                For i = 0 To n - 1
                    kids.Append((4 + i * 2) & " 0 R ")
                Next
                obj("<< /Type /Catalog /Pages 2 0 R >>")
                obj("<< /Type /Pages /Kids [" & kids.ToString() & "] /Count " & n & " >>")
                obj("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
                For i = 0 To n - 1
                    Dim c As New StringBuilder
                    If i < Count Then
                        For Each s In Me(i).Steps
                            Dim x = s.Bounds.X * 0.72, y = ph - s.Bounds.Y * 0.72
                            If s.Frame Then
                                c.AppendFormat(inv, "0.5 w {0:0.##} {1:0.##} {2:0.##} {3:0.##} re S" & vbLf, x, y - s.Bounds.Height * 0.72, s.Bounds.Width * 0.72, s.Bounds.Height * 0.72)
                            ElseIf s.Image Is Nothing AndAlso s.Text <> "" Then
                                Dim size = If(s.Font, SystemFonts.DefaultFont).SizeInPoints
                                Dim lineY = y - size
                                For Each line In s.Text.Replace(vbCrLf, vbLf).Split(ChrW(10))
                                    If lineY < y - s.Bounds.Height * 0.72 - 1 Then Exit For
                                    c.AppendFormat(inv, "BT /F1 {0:0.##} Tf {1:0.##} {2:0.##} Td ({3}) Tj ET" & vbLf, size, x + 1, lineY, PdfText(line))
                                    lineY -= size * 1.2
                                Next
                            End If
                        Next
                    End If
                    Dim content = c.ToString()
                    obj(String.Format(inv, "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {0:0.##} {1:0.##}] /Resources << /Font << /F1 3 0 R >> >> /Contents {2} 0 R >>", pw, ph, 5 + i * 2))
                    obj("<< /Length " & latin.GetByteCount(content) & " >>" & vbLf & "stream" & vbLf & content & "endstream")
                Next
                Dim xref = ms.Position
                write("xref" & vbLf & "0 " & (offsets.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o In offsets
                    write(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                write("trailer" & vbLf & "<< /Size " & (offsets.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
                File.WriteAllBytes(path, ms.ToArray())
            End Using
        End Sub

        Private Shared Function PdfText(s As String) As String
            Dim sb As New StringBuilder
            For Each ch In s
                If ch = "\"c OrElse ch = "("c OrElse ch = ")"c Then
                    sb.Append("\"c).Append(ch)
                ElseIf AscW(ch) < 32 Then
                    sb.Append(" "c)
                ElseIf AscW(ch) > 255 Then
                    sb.Append("?"c)
                Else
                    sb.Append(ch)
                End If
            Next
            Return sb.ToString()
        End Function
    End Class

    ' Hands pages to the machine's printer, a print dialog or a preview window.
    Friend Module PrintJob
        Public Sub Print(pages As DocPages, Optional printerName As String = Nothing)
            Dim doc = pages.MakeDocument()
            Try
                If Not String.IsNullOrEmpty(printerName) Then doc.PrinterSettings.PrinterName = printerName
                If Not doc.PrinterSettings.IsValid Then Return
                doc.Print()
            Catch ex As InvalidPrinterException
            End Try
        End Sub

        ' Asks for a printer when the machine has one; with none there is nothing to print to.
        Public Sub PrintWithDialog(pages As DocPages)
            Dim doc = pages.MakeDocument()
            If Not doc.PrinterSettings.IsValid Then Return
            Using dlg As New PrintDialog With {.Document = doc, .UseEXDialog = True}
                If dlg.ShowDialog() = DialogResult.OK Then Print(pages, doc.PrinterSettings.PrinterName)
            End Using
        End Sub

        Public Sub Preview(pages As DocPages, Optional owner As IWin32Window = Nothing)
            Using f = PreviewForm(pages)
                f.ShowDialog(owner)
            End Using
        End Sub

        ' A window showing the pages, with a button that prints them.
        Public Function PreviewForm(pages As DocPages) As Form
            Dim f As New Form With {.Text = "Preview - " & pages.Title, .Width = 900, .Height = 700, .StartPosition = FormStartPosition.CenterParent}
            Dim view As New DevExpress.XtraPrinting.Control.PrintControl With {.Dock = DockStyle.Fill, .Zoom = 0.8}
            view.Pages = pages
            ' The bar holds only Print and Close, whereas the DevExpress preview window also
            ' offers page navigation, zoom and export commands.
            Dim bar As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
            bar.Items.Add(New ToolStripButton("Print", Nothing, Sub() PrintWithDialog(pages)))
            bar.Items.Add(New ToolStripButton("Close", Nothing, Sub() f.Close()))
            f.Controls.Add(view) : f.Controls.Add(bar)
            Return f
        End Function
    End Module

End Namespace
