' Stand-in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine). The report
' file's own layout and tables are in Crystal's closed format and cannot be read here, so the
' document renders what it holds: the report's name and file, the record selection and parameter
' values the program gives it, and the text objects and formula fields the program sets. That
' page is shown by the viewer, exported as a real (simple, text-only) PDF file, or printed; with
' no printer installed, printing writes the PDF to the temporary folder instead.
' Text objects and formula fields come into being when the program names them.
Imports System.IO
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private fileName As String = ""
        Public Property RecordSelectionFormula As String = ""
        Friend ViewerParameters As New ParameterFields

        Public ReadOnly Property IsLoaded As Boolean
        Public ReadOnly Property Database As New Database
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public ReadOnly Property ExportOptions As New ExportOptions

        Public Sub Load(ByVal filename As String, Optional ByVal openMethod As OpenReportMethod = OpenReportMethod.OpenReportByDefault)
            ' A missing file throws FileNotFoundException in this stub, where Crystal's Load
            ' raises its own LoadSaveReportException.
            If Not File.Exists(filename) Then Throw New FileNotFoundException("Load report failed: the report file was not found.", filename)
            Me.fileName = filename
            _IsLoaded = True
        End Sub

        ' The stand-in keeps no saved data, so there is none to discard.
        Public Sub Refresh()
        End Sub

        ' Unloads the report; the stand-in holds no file open.
        Public Sub Close()
            _IsLoaded = False
        End Sub

        Public Sub ExportToDisk(ByVal formatType As ExportFormatType, ByVal fileName As String)
            ' The format type is ignored here and the output is always the text-only PDF, unlike
            ' Crystal, which writes the file in the requested format.
            PdfWriter.Write(fileName, Lines())
        End Sub

        Public Sub Export()
            Dim dest As DiskFileDestinationOptions = TryCast(ExportOptions.DestinationOptions, DiskFileDestinationOptions)
            If dest Is Nothing OrElse dest.DiskFileName = "" Then Throw New InvalidOperationException("Export failed: no disk file destination was given.")
            ExportToDisk(ExportOptions.ExportFormatType, dest.DiskFileName)
        End Sub

        ' Start and end page 0 mean every page.
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            ' startPageN and endPageN are ignored in this stub and every rendered line is printed,
            ' whereas Crystal prints only the requested page range.
            Dim settings As New PrinterSettings()
            If PrintOptions.PrinterName <> "" Then settings.PrinterName = PrintOptions.PrinterName
            If Not settings.IsValid Then
                PdfWriter.Write(Path.Combine(Path.GetTempPath(), Title() & ".pdf"), Lines())
                Return
            End If
            settings.Copies = CShort(Math.Max(1, nCopies))
            settings.Collate = collated
            Dim all As List(Of String) = Lines(), first As Integer = 0
            Using doc As New PrintDocument With {.PrinterSettings = settings, .DocumentName = Title()}
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim f As New Font("Arial", 9)
                        Dim y As Single = e.MarginBounds.Top
                        While first < all.Count AndAlso y + f.Height <= e.MarginBounds.Bottom
                            e.Graphics.DrawString(all(first), f, Brushes.Black, e.MarginBounds.Left, y)
                            y += f.Height : first += 1
                        End While
                        e.HasMorePages = first < all.Count
                    End Sub
                doc.Print()
            End Using
        End Sub

        Friend Function Title() As String
            Return If(fileName = "", "Report", Path.GetFileNameWithoutExtension(fileName))
        End Function

        ' The rendered report, one line of text each, wrapped to fit the page.
        Friend Function Lines() As List(Of String)
            Dim raw As New List(Of String) From {Title(), "Report file: " & fileName, "Produced: " & Now.ToString("yyyy-MM-dd HH:mm"), ""}
            If RecordSelectionFormula <> "" Then raw.Add("Record selection: " & RecordSelectionFormula)
            For Each p As ParameterField In ViewerParameters
                raw.Add("Parameter " & p.Name & " = " & String.Join(", ", p.CurrentValues.ConvertAll(Function(v) Convert.ToString(v.Value))))
            Next
            For Each p As ParameterFieldDefinition In DataDefinition.ParameterFields.All
                raw.Add("Parameter " & p.Name & " = " & String.Join(", ", p.Values.ConvertAll(Function(v) Convert.ToString(v.Value))))
            Next
            For Each t As TextObject In ReportDefinition.ReportObjects.All
                raw.Add(t.Name & ": " & t.Text)
            Next
            For Each f As FormulaFieldDefinition In DataDefinition.FormulaFields
                raw.Add("Formula " & f.Name & " = " & f.Text)
            Next
            Dim wrapped As New List(Of String)
            For Each line As String In raw
                Do
                    wrapped.Add(Left(line, 95))
                    line = Mid(line, 96)
                Loop While line <> ""
            Next
            Return wrapped
        End Function
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    ' The report file's tables cannot be read, so the list stays empty.
    Public Class Tables
        Inherits List(Of Table)
    End Class

    Public Class Table
        Public Property LogOnInfo As New TableLogOnInfo

        Public Sub ApplyLogOnInfo(ByVal info As TableLogOnInfo)
            LogOnInfo = info
        End Sub
    End Class

    Public Class DataDefinition
        Public ReadOnly Property FormulaFields As New FormulaFieldDefinitions
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    Public Class FormulaFieldDefinitions
        Inherits List(Of FormulaFieldDefinition)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As FormulaFieldDefinition
            Get
                Dim f As FormulaFieldDefinition = Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then
                    f = New FormulaFieldDefinition With {.Name = name}
                    Add(f)
                End If
                Return f
            End Get
        End Property
    End Class

    Public Class FormulaFieldDefinition
        Public Property Name As String = ""
        Public Property Text As String = ""
    End Class

    Public Class ParameterFieldDefinitions
        Friend ReadOnly All As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(ByVal index As Integer) As ParameterFieldDefinition
            Get
                ' In this stub, an index past the end adds placeholder definitions named {?1},
                ' {?2} and so on up to that index, where Crystal's collection fails for a
                ' parameter the report does not define.
                While All.Count <= index
                    All.Add(New ParameterFieldDefinition With {.Name = "{?" & (All.Count + 1) & "}"})
                End While
                Return All(index)
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinition
        Friend Name As String
        Friend Values As New ParameterValues

        Public Sub ApplyCurrentValues(ByVal currentValues As ParameterValues)
            Values = currentValues
        End Sub
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property ReportObjects As New ReportObjects
    End Class

    Public Class ReportObjects
        Friend ReadOnly All As New List(Of TextObject)

        Default Public ReadOnly Property Item(ByVal name As String) As TextObject
            Get
                Dim t As TextObject = All.Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If t Is Nothing Then
                    t = New TextObject With {.Name = name}
                    All.Add(t)
                End If
                Return t
            End Get
        End Property
    End Class

    Public Class TextObject
        Friend Name As String = ""
        Public Property Text As String = ""
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class

    ' Writes text lines as a PDF: Helvetica 10 pt on A4 pages, 60 lines a page.
    Friend Module PdfWriter
        Sub Write(ByVal path As String, ByVal lines As List(Of String))
            Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)
            Dim pages As Integer = Math.Max(1, (lines.Count + 59) \ 60)
            Dim offsets As New List(Of Long)
            Using fs As New FileStream(path, FileMode.Create, FileAccess.Write)
                Dim put = Sub(s As String)
                              Dim b() As Byte = enc.GetBytes(s)
                              fs.Write(b, 0, b.Length)
                          End Sub
                Dim obj = Sub(body As String)
                              offsets.Add(fs.Position)
                              put(offsets.Count & " 0 obj" & vbLf & body & vbLf & "endobj" & vbLf)
                          End Sub
                put("%PDF-1.4" & vbLf)
                obj("<< /Type /Catalog /Pages 2 0 R >>")
                Dim kids As String = ""
                For i As Integer = 0 To pages - 1
                    kids &= (4 + 2 * i) & " 0 R "
                Next
                obj("<< /Type /Pages /Kids [" & kids & "] /Count " & pages & " >>")
                obj("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
                For i As Integer = 0 To pages - 1
                    Dim text As New System.Text.StringBuilder("BT /F1 10 Tf 12 TL 50 792 Td" & vbLf)
                    For Each line As String In lines.GetRange(i * 60, Math.Min(60, lines.Count - i * 60))
                        text.Append("(" & line.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj T*" & vbLf)
                    Next
                    text.Append("ET")
                    obj("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * i) & " 0 R >>")
                    obj("<< /Length " & enc.GetByteCount(text.ToString()) & " >>" & vbLf & "stream" & vbLf & text.ToString() & vbLf & "endstream")
                Next
                Dim xref As Long = fs.Position
                put("xref" & vbLf & "0 " & (offsets.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o As Long In offsets
                    put(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                put("trailer" & vbLf & "<< /Size " & (offsets.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            End Using
        End Sub
    End Module
End Namespace
