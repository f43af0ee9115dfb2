' Stand-in for the Crystal Reports viewer control (CrystalDecisions.Windows.Forms). It hands its
' record selection and parameter values to the report document it shows, and draws that
' document's rendered page (see Engine.vb) on a white sheet, scrolling when it is longer.
' The toolbar and group-tree settings are held; the stand-in draws neither.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.Panel

        Private source As Object
        Private selection As String = ""
        Private parameters As New ParameterFields
        Private zoomFactor As Single = 1

        Public Property DisplayToolbar As Boolean = True
        Public Property DisplayGroupTree As Boolean = True
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowExportButton As Boolean = True
        Public Property ShowGroupTreeButton As Boolean = True
        Public Property ShowRefreshButton As Boolean = True
        Public Property ActiveViewIndex As Integer
        Public Property ViewTimeSelectionFormula As String = ""

        Public Sub New()
            AutoScroll = True
            DoubleBuffered = True
        End Sub

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Pass()
            End Set
        End Property

        Public Property SelectionFormula As String
            Get
                Return selection
            End Get
            Set(ByVal value As String)
                selection = If(value, "")
                Pass()
            End Set
        End Property

        Public Property ParameterFieldInfo As ParameterFields
            Get
                Return parameters
            End Get
            Set(ByVal value As ParameterFields)
                parameters = If(value, New ParameterFields)
                Pass()
            End Set
        End Property

        Private Sub Pass()
            Dim doc As ReportDocument = TryCast(source, ReportDocument)
            If doc IsNot Nothing Then
                doc.RecordSelectionFormula = selection
                doc.ViewerParameters = parameters
            End If
            Invalidate()
        End Sub

        Public Sub RefreshReport()
            Pass()
        End Sub

        ' 1 and 2 (page width, whole page) show the page at full size; other values are percent.
        Public Sub Zoom(ByVal zoomLevel As Integer)
            zoomFactor = If(zoomLevel <= 2, 1, zoomLevel / 100.0F)
            Invalidate()
        End Sub

        Public Sub PrintReport()
            Dim doc As ReportDocument = TryCast(source, ReportDocument)
            ' This stub prints one collated copy of every page at once, while Crystal's viewer
            ' first shows a print dialog.
            If doc IsNot Nothing Then doc.PrintToPrinter(1, True, 0, 0)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim doc As ReportDocument = TryCast(source, ReportDocument)
            Dim lines As List(Of String) = If(doc IsNot Nothing AndAlso doc.IsLoaded, doc.Lines(), New List(Of String) From {"No report is loaded."})
            Using f As New Font("Arial", 9 * zoomFactor), bold As New Font(f, FontStyle.Bold)
                Dim page As New RectangleF(10 + AutoScrollPosition.X, 10 + AutoScrollPosition.Y, 595 * zoomFactor * 1.33F, (lines.Count + 4) * f.Height)
                AutoScrollMinSize = New Size(CInt(page.Width + 20), CInt(page.Height + 20))
                e.Graphics.FillRectangle(Brushes.White, page)
                e.Graphics.DrawRectangle(Pens.Gray, page.X, page.Y, page.Width, page.Height)
                For i As Integer = 0 To lines.Count - 1
                    e.Graphics.DrawString(lines(i), If(i = 0, bold, f), Brushes.Black, page.X + 2 * f.Height, page.Y + (i + 2) * f.Height)
                Next
            End Using
        End Sub
    End Class
End Namespace
