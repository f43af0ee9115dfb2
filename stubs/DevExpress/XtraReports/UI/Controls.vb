' Stand-in for the DevExpress control library: DevExpress.XtraReports.UI report controls (labels,
' tables, panels, pictures, subreports) with their data bindings; each one lays itself out on the
' pages of a report document.
Imports System.Collections.ObjectModel
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraReports.UI

    Public Class XRBinding
        Public Sub New(propertyName As String, dataSource As Object, dataMember As String)
            Me.PropertyName = propertyName : Me.DataSource = dataSource : Me.DataMember = dataMember
        End Sub
        Public Sub New(propertyName As String, dataSource As Object, dataMember As String, formatString As String)
            Me.New(propertyName, dataSource, dataMember)
            Me.FormatString = formatString
        End Sub
        Public Property PropertyName As String
        Public Property DataSource As Object
        Public Property DataMember As String
        Public Property FormatString As String = ""
    End Class

    Public Class XRBindingCollection
        Inherits Collection(Of XRBinding)
    End Class

    Public Class XRControlCollection
        Inherits Collection(Of XRControl)
        Private ReadOnly mOwner As XRControl
        Friend Sub New(owner As XRControl)
            mOwner = owner
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As XRControl)
            MyBase.InsertItem(index, item)
            item.Parent = mOwner
        End Sub
        Public Sub AddRange(items As XRControl())
            For Each c In items
                Add(c)
            Next
        End Sub
    End Class

    ' The common part of every report element: name, tag, place, text and bindings.
    Public Class XRControl
        Inherits Component

        Public Event BeforePrint As System.Drawing.Printing.PrintEventHandler

        Public Sub New()
            Controls = New XRControlCollection(Me)
        End Sub

        Public Property Name As String = ""
        Public Property Tag As String = ""
        Public Property Text As String = ""
        Public Property Location As Point
        Public Property Size As Size = New Size(100, 25)
        Public Property Font As Font = New Font("Times New Roman", 9.75F)
        Public Property ForeColor As Color = Color.Black
        Public Property Parent As XRControl
        Public ReadOnly Property Controls As XRControlCollection
        Public ReadOnly Property DataBindings As New XRBindingCollection

        ' The report at the top of the chain of parents (Nothing when that top is no report).
        Public ReadOnly Property RootReport As XtraReport
            Get
                Dim c As XRControl = Me
                Do While c.Parent IsNot Nothing
                    c = c.Parent
                Loop
                Return TryCast(c, XtraReport)
            End Get
        End Property

        Friend Sub RaiseBeforePrint()
            RaiseEvent BeforePrint(Me, New System.Drawing.Printing.PrintEventArgs())
        End Sub

        ' The text shown for a data row: the bound value, formatted, or the control's own text.
        Friend Function DisplayText(row As Object) As String
            For Each b In DataBindings
                If String.Equals(b.PropertyName, "Text", StringComparison.OrdinalIgnoreCase) Then
                    Dim v = ReportData.FieldValue(row, b.DataMember)
                    If v Is Nothing OrElse IsDBNull(v) Then Return ""
                    If b.FormatString <> "" Then
                        Try
                            Return String.Format(b.FormatString, v)
                        Catch ex As FormatException
                        End Try
                    End If
                    Return v.ToString()
                End If
            Next
            Return Text
        End Function

        ' Puts the control on a page at the given origin (hundredths of an inch).
        Friend Overridable Sub Render(page As DocPage, x As Single, y As Single, row As Object)
            ' A Cancel set by a BeforePrint handler is never read, so the control is drawn anyway;
            ' in DevExpress, setting e.Cancel in BeforePrint keeps the control from printing.
            RaiseBeforePrint()
            page.AddText(DisplayText(row), New RectangleF(x + Location.X, y + Location.Y, Size.Width, Size.Height), Font, ForeColor)
            For Each c In Controls
                c.Render(page, x + Location.X, y + Location.Y, row)
            Next
        End Sub
    End Class

    Public Class XRLabel
        Inherits XRControl
    End Class

    ''' <summary>
    ''' Inherits the plain text drawing of XRControl, so a bar code shows only as its text here,
    ''' unlike DevExpress, which draws the bars.
    ''' </summary>
    Public Class XRBarCode
        Inherits XRControl
    End Class

    Public Class XRZipCode
        Inherits XRControl
    End Class

    ''' <summary>
    ''' Rich text is drawn as plain text in one font here, unlike DevExpress, which keeps its
    ''' formatting.
    ''' </summary>
    Public Class XRRichText
        Inherits XRControl
    End Class

    ''' <summary>
    ''' Shows only its text here, unlike DevExpress, which draws the chart.
    ''' </summary>
    Public Class XRChart
        Inherits XRControl
    End Class

    Public Class XRCheckBox
        Inherits XRControl
        Public Property Checked As Boolean

        Friend Overrides Sub Render(page As DocPage, x As Single, y As Single, row As Object)
            RaiseBeforePrint()
            Dim box As New RectangleF(x + Location.X, y + Location.Y + 2, 12, 12)
            page.AddFrame(box)
            If Checked Then page.AddText("X", box, Font)
            page.AddText(DisplayText(row), New RectangleF(box.Right + 4, y + Location.Y, Size.Width - 16, Size.Height), Font, ForeColor)
        End Sub
    End Class

    Public Class XRPictureBox
        Inherits XRControl
        Public Property Image As Image

        Friend Overrides Sub Render(page As DocPage, x As Single, y As Single, row As Object)
            RaiseBeforePrint()
            page.AddImage(Image, New RectangleF(x + Location.X, y + Location.Y, Size.Width, Size.Height))
        End Sub
    End Class

    ' A frame holding other controls placed inside it.
    Public Class XRPanel
        Inherits XRControl

        Friend Overrides Sub Render(page As DocPage, x As Single, y As Single, row As Object)
            RaiseBeforePrint()
            page.AddFrame(New RectangleF(x + Location.X, y + Location.Y, Size.Width, Size.Height))
            For Each c In Controls
                c.Render(page, x + Location.X, y + Location.Y, row)
            Next
        End Sub
    End Class

    Public Class XRTableCell
        Inherits XRControl
    End Class

    Public Class XRTableCellCollection
        Inherits Collection(Of XRTableCell)
    End Class

    Public Class XRTableRow
        Inherits XRControl
        Public ReadOnly Property Cells As New XRTableCellCollection
    End Class

    Public Class XRTableRowCollection
        Inherits Collection(Of XRTableRow)
    End Class

    ' Rows of cells: each row takes an equal share of the height, each cell its own width.
    Public Class XRTable
        Inherits XRControl
        Public ReadOnly Property Rows As New XRTableRowCollection

        Friend Overrides Sub Render(page As DocPage, x As Single, y As Single, row As Object)
            RaiseBeforePrint()
            If Rows.Count = 0 Then Return
            ' Rows share the height equally here, unlike DevExpress, where each row keeps its own
            ' height.
            Dim h = Size.Height / CSng(Rows.Count), top = y + Location.Y
            For Each r In Rows
                Dim left = x + Location.X
                Dim total = r.Cells.Sum(Function(c) c.Size.Width)
                For Each c In r.Cells
                    c.RaiseBeforePrint()
                    Dim w = If(total > 0, c.Size.Width * Size.Width / CSng(total), Size.Width / CSng(r.Cells.Count))
                    Dim cell As New RectangleF(left, top, w, h)
                    page.AddFrame(cell)
                    page.AddText(c.DisplayText(row), RectangleF.Inflate(cell, -2, -1), c.Font, c.ForeColor)
                    left += w
                Next
                top += h
            Next
        End Sub
    End Class

    ' Shows another report inside this one, laid out with its own data.
    Public Class XRSubreport
        Inherits XRControl
        Public Property ReportSource As XtraReport

        Friend Overrides Sub Render(page As DocPage, x As Single, y As Single, row As Object)
            RaiseBeforePrint()
            If ReportSource Is Nothing Then Return
            Dim top = y + Location.Y
            For Each r In ReportData.Rows(ReportSource.DataSource, ReportSource.DataMember)
                For Each b In ReportSource.Bands.GetSortedBands().Cast(Of Band)()
                    ' Only detail bands, and the report header before the first row, are drawn;
                    ' the subreport's other bands are skipped, unlike DevExpress, which prints all
                    ' of them.
                    If TypeOf b Is DetailBand OrElse (TypeOf b Is ReportHeaderBand AndAlso top = y + Location.Y) Then
                        b.Render(page, x + Location.X, top, r)
                        top += b.Height
                    End If
                Next
            Next
        End Sub
    End Class

    Public Class CalculatedField
        Inherits Component
        Public Sub New()
        End Sub
        Public Property Name As String = ""
        Public Property DisplayName As String = ""
    End Class

    Public Class CalculatedFieldCollection
        Inherits Collection(Of CalculatedField)
    End Class

    ' Reading rows and field values from a report's data source.
    Friend Module ReportData
        ' The rows of the source: a data set's table named by the member's first part, a table or
        ' view, or any list; one empty row when there is no source.
        Public Function Rows(source As Object, member As String) As IList
            Dim ds = TryCast(source, DataSet)
            If ds IsNot Nothing Then
                Dim name = If(member, "").Split("."c)(0)
                If ds.Tables.Contains(name) Then Return ds.Tables(name).DefaultView
                Return If(ds.Tables.Count > 0, DirectCast(ds.Tables(0).DefaultView, IList), New Object() {})
            End If
            If TypeOf source Is DataTable Then Return DirectCast(source, DataTable).DefaultView
            If TypeOf source Is IListSource Then Return DirectCast(source, IListSource).GetList()
            If TypeOf source Is IList Then Return DirectCast(source, IList)
            Return New Object() {Nothing}
        End Function

        ' The value at a member path "Table.Relation.Column": relations are followed to the first
        ' child row, the last part names the column.
        Public Function FieldValue(row As Object, member As String) As Object
            If row Is Nothing OrElse String.IsNullOrEmpty(member) Then Return Nothing
            Dim parts = member.Split("."c)
            Dim r As DataRow = If(TypeOf row Is DataRowView, DirectCast(row, DataRowView).Row, TryCast(row, DataRow))
            If r Is Nothing Then
                Dim p = TypeDescriptor.GetProperties(row)(parts(parts.Length - 1))
                Return If(p Is Nothing, Nothing, p.GetValue(row))
            End If
            For i = 0 To parts.Length - 2
                Dim rel = If(r.Table.ChildRelations(parts(i)), r.Table.ChildRelations(parts(i).Trim()))
                If rel Is Nothing Then Continue For
                Dim kids = r.GetChildRows(rel)
                If kids.Length = 0 Then Return Nothing
                r = kids(0)
            Next
            Dim col = parts(parts.Length - 1)
            Return If(r.Table.Columns.Contains(col), r(col), Nothing)
        End Function
    End Module

End Namespace
