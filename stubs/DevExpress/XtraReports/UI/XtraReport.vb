' Stand-in for the DevExpress control library: DevExpress.XtraReports.UI report and bands. A report
' is built from its bands and their controls, bound to its data source, laid out on pages and then
' printed, previewed or exported (image, PDF). Layouts are saved and loaded as XML.
Imports System.Collections.ObjectModel
Imports System.Xml
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraReports.UI

    Public Class Band
        Inherits XRControl
        Public Property Height As Integer = 25
        ' Order of the band kinds down a page.
        Friend Overridable ReadOnly Property Rank As Integer
            Get
                Return 4
            End Get
        End Property
        Friend Overrides Sub Render(page As DocPage, x As Single, y As Single, row As Object)
            RaiseBeforePrint()
            For Each c In Controls
                c.Render(page, x, y, row)
            Next
        End Sub
    End Class

    Public Class ReportHeaderBand
        Inherits Band
        Friend Overrides ReadOnly Property Rank As Integer
            Get
                Return 0
            End Get
        End Property
    End Class

    Public Class PageHeaderBand
        Inherits Band
        Friend Overrides ReadOnly Property Rank As Integer
            Get
                Return 1
            End Get
        End Property
    End Class

    Public Class GroupField
        Public Sub New()
        End Sub
        Public Sub New(fieldName As String)
            Me.FieldName = fieldName
        End Sub
        Public Property FieldName As String = ""
    End Class

    Public Class GroupFieldCollection
        Inherits Collection(Of GroupField)
    End Class

    Public Class GroupHeaderBand
        Inherits Band
        Public ReadOnly Property GroupFields As New GroupFieldCollection
        Friend Overrides ReadOnly Property Rank As Integer
            Get
                Return 2
            End Get
        End Property
        Friend Function GroupKey(row As Object) As String
            Return String.Join(vbTab, GroupFields.Select(Function(f) Convert.ToString(ReportData.FieldValue(row, f.FieldName))))
        End Function
    End Class

    Public Class DetailBand
        Inherits Band
    End Class

    Public Class ReportFooterBand
        Inherits Band
        Friend Overrides ReadOnly Property Rank As Integer
            Get
                Return 6
            End Get
        End Property
    End Class

    Public Class PageFooterBand
        Inherits Band
        Friend Overrides ReadOnly Property Rank As Integer
            Get
                Return 7
            End Get
        End Property
    End Class

    Public Class BandCollection
        Inherits Collection(Of Band)
        Private ReadOnly mOwner As XtraReport
        Friend Sub New(owner As XtraReport)
            mOwner = owner
        End Sub
        Default Public Overloads ReadOnly Property Item(name As String) As Band
            Get
                Return Me.FirstOrDefault(Function(b) b.Name = name)
            End Get
        End Property
        Protected Overrides Sub InsertItem(index As Integer, item As Band)
            MyBase.InsertItem(index, item)
            item.Parent = mOwner
        End Sub
        Public Sub AddRange(items As Band())
            For Each b In items
                Add(b)
            Next
        End Sub
        ' The bands in the order they come down a page.
        Public Function GetSortedBands() As IList
            Return Me.OrderBy(Function(b) b.Rank).ToList()
        End Function
    End Class

    Public Class FilterControlPropertiesEventArgs
        Inherits EventArgs
        Public Sub New(properties As IDictionary)
            Me.Properties = properties
        End Sub
        ' The properties shown for a report, by name.
        Public ReadOnly Property Properties As IDictionary
    End Class

    Public Delegate Sub FilterControlPropertiesEventHandler(sender As Object, e As FilterControlPropertiesEventArgs)

    Public Class XtraReport
        Inherits XRControl

        Public Shared Event FilterControlProperties As FilterControlPropertiesEventHandler
        Private mPages As DocPages, mRow As Object

        Public Sub New()
            Bands = New BandCollection(Me)
        End Sub

        Public ReadOnly Property Bands As BandCollection
        Public ReadOnly Property CalculatedFields As New CalculatedFieldCollection
        Public ReadOnly Property ExportOptions As New ExportOptions
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property GridSize As Size = New Size(8, 8)

        ' Lays the report out on pages: report header, then for each data row any group headers
        ' whose fields changed and the detail band, then the report footer; page header and footer
        ' on every page.
        Public Sub CreateDocument()
            RaiseBeforePrint()
            Dim pages As New DocPages With {.Title = If(Name <> "", Name, "Report")}
            Dim area As New RectangleF(100, 100, pages.PageSize.Width - 200, pages.PageSize.Height - 200)
            Dim sorted = Bands.GetSortedBands().Cast(Of Band)().ToList()
            Dim pageHeader = sorted.OfType(Of PageHeaderBand)().FirstOrDefault()
            Dim pageFooter = sorted.OfType(Of PageFooterBand)().FirstOrDefault()
            Dim bottom = area.Bottom - If(pageFooter Is Nothing, 0, pageFooter.Height)
            Dim y = area.Top, page As DocPage = Nothing, lastRow As Object = Nothing
            Dim place = Sub(b As Band, row As Object)
                            If page IsNot Nothing AndAlso y + b.Height > bottom AndAlso y > area.Top Then
                                If pageFooter IsNot Nothing Then pageFooter.Render(page, area.Left, bottom, row)
                                page = Nothing
                            End If
                            If page Is Nothing Then
                                page = New DocPage : pages.Add(page) : y = area.Top
                                If pageHeader IsNot Nothing AndAlso b IsNot pageHeader Then pageHeader.Render(page, area.Left, y, row) : y += pageHeader.Height
                            End If
                            mRow = row
                            b.Render(page, area.Left, y, row)
                            y += b.Height
                        End Sub
            Dim rows = ReportData.Rows(DataSource, DataMember)
            Dim first = If(rows.Count > 0, rows(0), Nothing)
            For Each b In sorted.OfType(Of ReportHeaderBand)()
                place(b, first)
            Next
            Dim keys As New Dictionary(Of GroupHeaderBand, String)
            For Each row In rows
                For Each g In sorted.OfType(Of GroupHeaderBand)()
                    Dim k = g.GroupKey(row)
                    ' Each group header band compares only its own fields with the previous row,
                    ' so an inner group's header is not printed again when only an outer group's
                    ' value changes; in DevExpress, a new outer group starts its inner groups over
                    ' and prints their headers again.
                    If Not keys.ContainsKey(g) OrElse keys(g) <> k Then keys(g) = k : place(g, row)
                Next
                For Each b In sorted.OfType(Of DetailBand)()
                    place(b, row)
                Next
                lastRow = row
            Next
            For Each b In sorted.OfType(Of ReportFooterBand)()
                place(b, lastRow)
            Next
            If page Is Nothing Then page = New DocPage : pages.Add(page)
            If pageFooter IsNot Nothing Then pageFooter.Render(page, area.Left, bottom, lastRow)
            mPages = pages
        End Sub

        ' The data row being laid out, and a field of it by member path.
        Public Function GetCurrentRow() As Object
            Return mRow
        End Function

        Public Function GetCurrentColumnValue(member As String) As Object
            Return ReportData.FieldValue(mRow, member)
        End Function

        Public Sub Print(Optional printerName As String = "")
            CreateDocument()
            PrintJob.Print(mPages, printerName)
        End Sub

        Public Sub PrintDialog()
            CreateDocument()
            PrintJob.PrintWithDialog(mPages)
        End Sub

        Public Sub ShowPreview()
            CreateDocument()
            PrintJob.Preview(mPages)
        End Sub

        Public Sub ExportToPdf(path As String)
            CreateDocument()
            mPages.SavePdf(path)
        End Sub

        Public Sub ExportToImage(path As String)
            CreateDocument()
            mPages.SaveImage(path, ExportOptions.Image.Format)
        End Sub

        ' The report's pages, for a preview control.
        Friend Function MakePages() As DocPages
            CreateDocument()
            Return mPages
        End Function

        ' Layout file: the report's bands, controls, bindings and calculated fields as XML.
        Public Sub SaveLayout(path As String)
            Dim doc As New XmlDocument
            doc.AppendChild(WriteReport(doc, Me))
            doc.Save(path)
        End Sub

        Public Sub LoadLayout(path As String)
            Dim doc As New XmlDocument
            doc.Load(path)
            ReadReport(doc.DocumentElement, Me)
            mPages = Nothing
        End Sub

        Private Shared Function WriteReport(doc As XmlDocument, r As XtraReport) As XmlElement
            Dim e = WriteControl(doc, r)
            e.SetAttribute("DataMember", r.DataMember)
            For Each b In r.Bands
                e.AppendChild(WriteControl(doc, b))
            Next
            For Each f In r.CalculatedFields
                Dim c = doc.CreateElement("CalculatedField")
                c.SetAttribute("Name", f.Name) : c.SetAttribute("DisplayName", f.DisplayName)
                e.AppendChild(c)
            Next
            Return e
        End Function

        Private Shared Function WriteControl(doc As XmlDocument, c As XRControl) As XmlElement
            Dim e = doc.CreateElement("Control")
            e.SetAttribute("Type", If(c.GetType().Assembly Is GetType(XRControl).Assembly, c.GetType().FullName, c.GetType().AssemblyQualifiedName))
            e.SetAttribute("Name", c.Name) : e.SetAttribute("Text", c.Text)
            e.SetAttribute("Tag", c.Tag)
            e.SetAttribute("Bounds", String.Join(",", c.Location.X, c.Location.Y, c.Size.Width, c.Size.Height))
            e.SetAttribute("Font", New FontConverter().ConvertToInvariantString(c.Font))
            If TypeOf c Is Band Then e.SetAttribute("Height", DirectCast(c, Band).Height.ToString())
            If TypeOf c Is XRCheckBox Then e.SetAttribute("Checked", DirectCast(c, XRCheckBox).Checked.ToString())
            For Each b In c.DataBindings
                Dim x = doc.CreateElement("Binding")
                x.SetAttribute("Property", b.PropertyName) : x.SetAttribute("Member", b.DataMember) : x.SetAttribute("Format", b.FormatString)
                e.AppendChild(x)
            Next
            If TypeOf c Is GroupHeaderBand Then
                For Each f In DirectCast(c, GroupHeaderBand).GroupFields
                    Dim x = doc.CreateElement("GroupField")
                    x.SetAttribute("Field", f.FieldName)
                    e.AppendChild(x)
                Next
            End If
            Dim children As IEnumerable(Of XRControl) = c.Controls
            If TypeOf c Is XRTable Then children = DirectCast(c, XRTable).Rows
            If TypeOf c Is XRTableRow Then children = DirectCast(c, XRTableRow).Cells
            For Each child In children
                e.AppendChild(WriteControl(doc, child))
            Next
            If TypeOf c Is XRSubreport AndAlso DirectCast(c, XRSubreport).ReportSource IsNot Nothing Then e.AppendChild(WriteReport(doc, DirectCast(c, XRSubreport).ReportSource))
            Return e
        End Function

        Private Shared Sub ReadReport(e As XmlElement, r As XtraReport)
            ReadControl(e, r)
            r.DataMember = e.GetAttribute("DataMember")
            r.Bands.Clear() : r.CalculatedFields.Clear()
            For Each x In e.ChildNodes.OfType(Of XmlElement)()
                If x.Name = "CalculatedField" Then
                    r.CalculatedFields.Add(New CalculatedField With {.Name = x.GetAttribute("Name"), .DisplayName = x.GetAttribute("DisplayName")})
                ElseIf x.Name = "Control" Then
                    Dim b = TryCast(MakeControl(x), Band)
                    If b IsNot Nothing Then r.Bands.Add(b)
                End If
            Next
        End Sub

        Private Shared Function MakeControl(e As XmlElement) As XRControl
            Dim t = If(GetType(XRControl).Assembly.GetType(e.GetAttribute("Type")), Type.GetType(e.GetAttribute("Type")))
            If t Is Nothing Then Return Nothing
            Dim c = DirectCast(Activator.CreateInstance(t), XRControl)
            If TypeOf c Is XtraReport Then ReadReport(e, DirectCast(c, XtraReport)) Else ReadControl(e, c)
            Return c
        End Function

        Private Shared Sub ReadControl(e As XmlElement, c As XRControl)
            c.Name = e.GetAttribute("Name") : c.Text = e.GetAttribute("Text")
            c.Tag = e.GetAttribute("Tag")
            Dim n = e.GetAttribute("Bounds").Split(","c)
            If n.Length = 4 Then c.Location = New Point(CInt(n(0)), CInt(n(1))) : c.Size = New Size(CInt(n(2)), CInt(n(3)))
            If e.GetAttribute("Font") <> "" Then c.Font = DirectCast(New FontConverter().ConvertFromInvariantString(e.GetAttribute("Font")), Font)
            If TypeOf c Is Band AndAlso e.GetAttribute("Height") <> "" Then DirectCast(c, Band).Height = CInt(e.GetAttribute("Height"))
            If TypeOf c Is XRCheckBox Then DirectCast(c, XRCheckBox).Checked = (e.GetAttribute("Checked") = "True")
            If TypeOf c Is XtraReport Then Return
            For Each x In e.ChildNodes.OfType(Of XmlElement)()
                Select Case x.Name
                    Case "Binding"
                        c.DataBindings.Add(New XRBinding(x.GetAttribute("Property"), Nothing, x.GetAttribute("Member"), x.GetAttribute("Format")))
                    Case "GroupField"
                        DirectCast(c, GroupHeaderBand).GroupFields.Add(New GroupField(x.GetAttribute("Field")))
                    Case "Control"
                        Dim child = MakeControl(x)
                        If TypeOf child Is XtraReport AndAlso TypeOf c Is XRSubreport Then
                            DirectCast(c, XRSubreport).ReportSource = DirectCast(child, XtraReport)
                        ElseIf TypeOf c Is XRTable AndAlso TypeOf child Is XRTableRow Then
                            DirectCast(c, XRTable).Rows.Add(DirectCast(child, XRTableRow))
                        ElseIf TypeOf c Is XRTableRow AndAlso TypeOf child Is XRTableCell Then
                            DirectCast(c, XRTableRow).Cells.Add(DirectCast(child, XRTableCell))
                        ElseIf child IsNot Nothing Then
                            c.Controls.Add(child)
                        End If
                End Select
            Next
        End Sub
    End Class

End Namespace
