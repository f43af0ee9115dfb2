' Stand-in for the DevExpress control library: DevExpress.XtraGrid.Views.Base.ColumnView, a view of
' rows and columns. It keeps the bound rows (a DataTable, DataView or list) in a BindingSource, and
' a row handle is the row's place in that list as filtered and sorted. When a grid control shows the
' view, a DataGridView draws the rows and passes on what the user does.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns

Namespace DevExpress.XtraGrid.Views.Base

    Public Class ColumnView
        Inherits BaseView

        Friend Const Invalid As Integer = Integer.MinValue
        Friend ReadOnly VisibleOrder As New List(Of GridColumn)
        Friend ReadOnly Bs As New BindingSource
        Friend Surface As GridSurface
        Private mFilter As String = "", mFilterOn As Boolean = True, mFocusCol As GridColumn
        Private mLastRow As Integer = Invalid, mLastCol As GridColumn, mLastCount As Integer, mBusy As Boolean
        Private mNew As IEditableObject, mQuiet As Boolean

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            SortInfo = New GridColumnSortInfoCollection(Me)
            AddHandler Bs.PositionChanged, Sub() CheckFocus()
            AddHandler Bs.ListChanged, Sub()
                                           If Bs.Count <> mLastCount Then mLastCount = Bs.Count : RaiseEvent RowCountChanged(Me, EventArgs.Empty)
                                           CheckFocus()
                                       End Sub
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection

        Public ReadOnly Property VisibleColumns As ObjectModel.ReadOnlyCollection(Of GridColumn)
            Get
                Return VisibleOrder.AsReadOnly
            End Get
        End Property
        Public ReadOnly Property SortInfo As GridColumnSortInfoCollection
        Public ReadOnly Property OptionsBehavior As New ViewOptionsBehavior
        Public ReadOnly Property OptionsCustomization As New ViewOptionsCustomization
        Public ReadOnly Property OptionsFilter As New ViewOptionsFilter
        Public ReadOnly Property OptionsMenu As New ViewOptionsMenu
        Public ReadOnly Property OptionsNavigation As New ViewOptionsNavigation
        Public ReadOnly Property OptionsSelection As New ViewOptionsSelection
        Public ReadOnly Property OptionsView As New ViewOptionsView
        Public Property ShowButtonMode As ShowButtonModeEnum
        Public Property HorzScrollVisibility As ScrollVisibility = ScrollVisibility.Auto
        Public Property VertScrollVisibility As ScrollVisibility = ScrollVisibility.Auto

        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Public Event FocusedColumnChanged As FocusedColumnChangedEventHandler
        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event CellValueChanging As CellValueChangedEventHandler
        Public Event SelectionChanged As SelectionChangedEventHandler
        Public Event BeforeLeaveRow(sender As Object, e As RowAllowEventArgs)
        Public Event ColumnWidthChanged(sender As Object, e As ColumnEventArgs)
        Public Event CustomRowCellEdit(sender As Object, e As Grid.CustomRowCellEditEventArgs)
        Public Event CustomRowCellEditForEditing(sender As Object, e As Grid.CustomRowCellEditEventArgs)
        Public Event DragObjectStart(sender As Object, e As DragObjectStartEventArgs)
        Public Event DataSourceChanged As EventHandler
        Public Event RowCountChanged As EventHandler
        Public Event TopRowChanged As EventHandler
        Public Event StartSorting As EventHandler
        Public Event EndSorting As EventHandler
        Public Event ShownEditor As EventHandler

        ' ---- binding ----

        Friend Sub SetSource(src As Object)
            CloseDetail()
            Dim list As Object = Nothing
            If TypeOf src Is DataTable Then
                list = New DataView(DirectCast(src, DataTable))
            ElseIf TypeOf src Is DataSet Then
                If DirectCast(src, DataSet).Tables.Count > 0 Then list = New DataView(DirectCast(src, DataSet).Tables(0))
            ElseIf TypeOf src Is IList OrElse TypeOf src Is IListSource Then
                list = src
            End If
            mQuiet = True
            Try
                Bs.DataSource = list
                ApplyFilter() : ApplySort()
                If Columns.Count = 0 Then PopulateColumns() Else BuildColumns()
            Finally
                mQuiet = False
            End Try
            RaiseEvent DataSourceChanged(Me, EventArgs.Empty)
            CheckFocus()
        End Sub

        Friend Sub Attach(s As GridSurface)
            If s.View IsNot Nothing AndAlso s.View IsNot Me Then s.View.Surface = Nothing
            Surface = s : s.View = Me
            s.DataSource = Bs
            BuildColumns()
        End Sub

        Friend Overridable Sub CloseDetail()
        End Sub

        Private Function Props() As PropertyDescriptorCollection
            Return Bs.GetItemProperties(Nothing)
        End Function

        Private Function Prop(fieldName As String) As PropertyDescriptor
            Return If(String.IsNullOrEmpty(fieldName), Nothing, Props.Find(fieldName, True))
        End Function

        ' One column for each field of the rows.
        Public Sub PopulateColumns()
            Columns.Clear()
            For Each p As PropertyDescriptor In Props()
                If Not GetType(IList).IsAssignableFrom(p.PropertyType) OrElse p.PropertyType Is GetType(Byte()) Then Columns.Add(p.Name)
            Next
            BuildColumns()
        End Sub

        ' Makes the table's columns again from the view's columns.
        Friend Sub BuildColumns()
            Dim s = Surface
            If s Is Nothing Then Return
            Try
                s.EndEdit()
                s.Columns.Clear()
            Catch ex As InvalidOperationException
                Return
            End Try
            Dim ps = Props()
            For Each c In Columns.List
                Dim p = If(c.FieldName = "", Nothing, ps.Find(c.FieldName, True))
                Dim t = If(p Is Nothing, GetType(String), If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))
                Dim dc As DataGridViewColumn
                Dim ce = TryCast(c.ColumnEdit, RepositoryItemCheckEdit)
                If t Is GetType(Boolean) OrElse ce IsNot Nothing Then
                    dc = New DataGridViewCheckBoxColumn
                    If ce IsNot Nothing AndAlso t IsNot GetType(Boolean) Then
                        DirectCast(dc, DataGridViewCheckBoxColumn).TrueValue = ce.ValueChecked
                        DirectCast(dc, DataGridViewCheckBoxColumn).FalseValue = ce.ValueUnchecked
                    End If
                ElseIf t Is GetType(Byte()) OrElse GetType(Image).IsAssignableFrom(t) OrElse TypeOf c.ColumnEdit Is RepositoryItemPictureEdit Then
                    dc = New DataGridViewImageColumn With {.ImageLayout = DataGridViewImageCellLayout.Zoom}
                    dc.DefaultCellStyle.NullValue = Nothing
                Else
                    dc = New DataGridViewTextBoxColumn
                End If
                dc.DataPropertyName = If(p Is Nothing, "", p.Name)
                dc.Tag = c : c.Col = dc
                dc.HeaderText = If(c.OptionsColumn.ShowCaption, c.Caption, "")
                dc.ReadOnly = Not c.OptionsColumn.AllowEdit
                dc.MinimumWidth = 2
                s.Columns.Add(dc)
            Next
            ShowOrder()
            For Each c In Columns.List
                ShowWidth(c)
            Next
        End Sub

        Private mAutoWidth As Boolean = True, mSetting As Boolean

        ' Shows the columns in VisibleOrder and their widths (mSetting tells the table's events
        ' that the change is not the user's).
        Friend Sub ShowOrder()
            mSetting = True
            Try
                For Each c In Columns.List
                    If c.Col IsNot Nothing Then c.Col.Visible = VisibleOrder.Contains(c)
                Next
                Dim i = 0
                For Each c In VisibleOrder.ToArray
                    If c.Col IsNot Nothing Then c.Col.DisplayIndex = i : i += 1
                Next
            Finally
                mSetting = False
            End Try
        End Sub

        Friend Sub ShowWidth(c As GridColumn)
            If c.Col Is Nothing Then Return
            mAutoWidth = OptionsView.ColumnAutoWidth : mSetting = True
            Try
                If mAutoWidth Then
                    c.Col.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill : c.Col.FillWeight = c.Width
                Else
                    c.Col.AutoSizeMode = DataGridViewAutoSizeColumnMode.None : c.Col.Width = c.Width
                End If
            Finally
                mSetting = False
            End Try
        End Sub

        ' Puts the options into the table; run before each paint and before selecting.
        Friend Overridable Sub SyncOptions()
            Dim s = Surface
            If s Is Nothing Then Return
            If s.ReadOnly = OptionsBehavior.Editable Then s.ReadOnly = Not OptionsBehavior.Editable
            If s.RowHeadersVisible <> ShowHeaders Then s.RowHeadersVisible = ShowHeaders
            If s.ColumnHeadersVisible <> OptionsView.ShowColumnHeaders Then s.ColumnHeadersVisible = OptionsView.ShowColumnHeaders
            If s.MultiSelect <> OptionsSelection.MultiSelect Then s.MultiSelect = OptionsSelection.MultiSelect
            Dim m = If(OptionsSelection.MultiSelect AndAlso OptionsSelection.MultiSelectMode = Grid.GridMultiSelectMode.CellSelect, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
            If s.SelectionMode <> m Then s.SelectionMode = m
            s.AllowUserToResizeColumns = OptionsCustomization.AllowColumnResizing
            s.AllowUserToOrderColumns = OptionsCustomization.AllowColumnMoving
            s.AllowUserToResizeRows = OptionsCustomization.AllowRowSizing
            Dim rows = If(OptionsView.RowAutoHeight, DataGridViewAutoSizeRowsMode.AllCells, DataGridViewAutoSizeRowsMode.None)
            If s.AutoSizeRowsMode <> rows Then s.AutoSizeRowsMode = rows
            If mAutoWidth <> OptionsView.ColumnAutoWidth Then
                For Each c In Columns.List
                    ShowWidth(c)
                Next
            End If
            For Each c In Columns.List
                If c.Col Is Nothing Then Continue For
                Dim sortable = If(OptionsCustomization.AllowSort, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
                If TypeOf c.Col Is DataGridViewTextBoxColumn AndAlso c.Col.SortMode <> sortable Then c.Col.SortMode = sortable
                c.Col.ReadOnly = Not c.OptionsColumn.AllowEdit
                c.Col.HeaderText = If(c.OptionsColumn.ShowCaption, c.Caption, "")
                If c.AppearanceHeader.FontIfSet IsNot Nothing Then c.Col.HeaderCell.Style.Font = c.AppearanceHeader.FontIfSet
            Next
        End Sub

        Protected Overridable ReadOnly Property ShowHeaders As Boolean
            Get
                Return OptionsView.ShowIndicator
            End Get
        End Property

        ' ---- rows and values ----

        Public ReadOnly Property RowCount As Integer
            Get
                Return Bs.Count
            End Get
        End Property

        Public ReadOnly Property GroupCount As Integer
            Get
                Return SortInfo.GroupCount
            End Get
        End Property

        Public Function GetRow(rowHandle As Integer) As Object
            Return If(rowHandle >= 0 AndAlso rowHandle < Bs.Count, Bs(rowHandle), Nothing)
        End Function

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Dim r = TryCast(GetRow(rowHandle), DataRowView)
            Return If(r Is Nothing, Nothing, r.Row)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim r = GetRow(rowHandle), p = Prop(fieldName)
            Return If(r Is Nothing OrElse p Is Nothing, Nothing, p.GetValue(r))
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            Return If(column Is Nothing, Nothing, GetRowCellValue(rowHandle, column.FieldName))
        End Function

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(FocusedRowHandle, fieldName)
        End Function

        Public Function GetFocusedRowCellValue(column As GridColumn) As Object
            Return GetRowCellValue(FocusedRowHandle, column)
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, column As GridColumn) As String
            Return If(column Is Nothing, "", DisplayOf(column, GetRowCellValue(rowHandle, column.FieldName)))
        End Function

        ' A value as the column shows it: a look-up column shows the text its key stands for.
        Friend Function DisplayOf(c As GridColumn, value As Object) As String
            Dim look = TryCast(c.ColumnEdit, RepositoryItemLookUpEditBase)
            Dim i = If(look Is Nothing, -1, look.IndexOfKey(value))
            Return If(i >= 0, look.TextAt(i), c.DisplayFormat.Format(value))
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, fieldName As String) As String
            Dim c = Columns.ColumnByFieldName(fieldName)
            Return If(c IsNot Nothing, GetRowCellDisplayText(rowHandle, c), New FormatInfo().Format(GetRowCellValue(rowHandle, fieldName)))
        End Function

        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            Dim r = GetRow(rowHandle), p = Prop(fieldName)
            If r Is Nothing OrElse p Is Nothing Then Return
            If TypeOf r Is DataRowView Then
                DirectCast(r, DataRowView).Row(p.Name) = If(value, DBNull.Value)
            Else
                p.SetValue(r, value)
                Bs.ResetItem(rowHandle)
            End If
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, Columns.ColumnByFieldName(fieldName), value))
        End Sub

        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            If column IsNot Nothing Then SetRowCellValue(rowHandle, column.FieldName, value)
        End Sub

        Public Sub SetFocusedRowCellValue(fieldName As String, value As Object)
            SetRowCellValue(FocusedRowHandle, fieldName, value)
        End Sub

        Public Sub SetFocusedRowCellValue(column As GridColumn, value As Object)
            SetRowCellValue(FocusedRowHandle, column, value)
        End Sub

        Public Sub AddNewRow()
            Try
                UpdateCurrentRow()
                ' The added item gets an ordinary index as its handle, and focus moves to that
                ' index. DevExpress instead focuses a new row under GridControl.NewItemRowHandle
                ' until the row is saved. If the source refuses to add a row, the exceptions
                ' caught below are dropped and nothing happens.
                Dim item = Bs.AddNew()
                mNew = TryCast(item, IEditableObject)
                Bs.Position = Bs.IndexOf(item)
            Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is NotSupportedException OrElse TypeOf ex Is MissingMethodException
            End Try
        End Sub

        ' Closes the cell's editor and drops what was typed in it.
        Public Sub HideEditor()
            If Surface IsNot Nothing AndAlso Surface.IsCurrentCellInEditMode Then Surface.CancelEdit() : Surface.EndEdit()
        End Sub

        Public Sub UpdateCurrentRow()
            If Surface IsNot Nothing Then Surface.EndEdit()
            Bs.EndEdit()
            If mNew IsNot Nothing Then mNew.EndEdit() : mNew = Nothing
        End Sub

        Public Sub DeleteRow(rowHandle As Integer)
            If GetRow(rowHandle) IsNot Nothing Then Bs.RemoveAt(rowHandle)
        End Sub

        Public Sub DeleteSelectedRows()
            Dim rows = SelectedRows()
            For i = rows.Count - 1 To 0 Step -1
                DeleteRow(rows(i))
            Next
        End Sub

        Public Sub RefreshData()
            UpdateCurrentRow()
            Bs.ResetBindings(False)
            If Surface IsNot Nothing Then Surface.Invalidate()
        End Sub

        ' ---- focus ----

        Public Property FocusedRowHandle As Integer
            Get
                Return If(Bs.Count = 0 OrElse Bs.Position < 0, Invalid, Bs.Position)
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Bs.Count Then Return
                If mNew IsNot Nothing Then UpdateCurrentRow()
                Bs.Position = value
                MoveCell(value, FocusedColumn)
                CheckFocus()
            End Set
        End Property

        Public Property FocusedColumn As GridColumn
            Get
                If Surface IsNot Nothing AndAlso Surface.CurrentCell IsNot Nothing Then Return TryCast(Surface.Columns(Surface.CurrentCell.ColumnIndex).Tag, GridColumn)
                Return mFocusCol
            End Get
            Set(value As GridColumn)
                mFocusCol = value
                MoveCell(FocusedRowHandle, value)
                CheckFocus()
            End Set
        End Property

        Private Sub MoveCell(row As Integer, c As GridColumn)
            Dim s = Surface
            If s Is Nothing OrElse row < 0 OrElse row >= s.RowCount Then Return
            Dim col = If(c IsNot Nothing AndAlso c.Col IsNot Nothing AndAlso c.Col.Visible, c.Col, Tables.FirstColumn(s))
            If col Is Nothing Then Return
            Try
                s.CurrentCell = s(col.Index, row)
            Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is ArgumentException
            End Try
        End Sub

        ' Raises the focus events when the focused row or column has moved.
        Friend Sub CheckFocus()
            If mQuiet Then Return
            Dim h = FocusedRowHandle
            If h <> mLastRow Then
                Dim p = mLastRow
                mLastRow = h
                RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(p, h))
            End If
            Dim c = FocusedColumn
            If c IsNot mLastCol Then
                Dim p = mLastCol
                mLastCol = c
                RaiseEvent FocusedColumnChanged(Me, New FocusedColumnChangedEventArgs(p, c))
            End If
        End Sub

        Public Property TopRowIndex As Integer
            Get
                Return If(Surface Is Nothing, 0, Math.Max(Surface.FirstDisplayedScrollingRowIndex, 0))
            End Get
            Set(value As Integer)
                If Surface Is Nothing OrElse Surface.RowCount = 0 Then Return
                Try
                    Surface.FirstDisplayedScrollingRowIndex = Math.Max(0, Math.Min(value, Surface.RowCount - 1))
                Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is ArgumentException
                End Try
            End Set
        End Property

        ' ---- selection ----

        Private Function SelectedRows() As List(Of Integer)
            Dim l As New List(Of Integer)
            If Surface IsNot Nothing AndAlso OptionsSelection.MultiSelect Then
                SyncOptions()
                For Each cell As DataGridViewCell In Surface.SelectedCells
                    If Not l.Contains(cell.RowIndex) Then l.Add(cell.RowIndex)
                Next
                l.Sort()
            ElseIf FocusedRowHandle >= 0 Then
                l.Add(FocusedRowHandle)
            End If
            Return l
        End Function

        Public Function GetSelectedRows() As Integer()
            Return SelectedRows.ToArray
        End Function

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return SelectedRows.Count
            End Get
        End Property

        Public Function IsRowSelected(rowHandle As Integer) As Boolean
            Return SelectedRows.Contains(rowHandle)
        End Function

        Public Sub SelectRow(rowHandle As Integer)
            MarkRow(rowHandle, True)
        End Sub

        Public Sub UnselectRow(rowHandle As Integer)
            MarkRow(rowHandle, False)
        End Sub

        Private Sub MarkRow(row As Integer, selected As Boolean)
            If Surface Is Nothing OrElse row < 0 OrElse row >= Surface.RowCount Then Return
            SyncOptions()
            For Each cell As DataGridViewCell In Surface.Rows(row).Cells
                If cell.Visible AndAlso cell.Selected <> selected Then cell.Selected = selected
            Next
        End Sub

        Public Sub SelectAll()
            If Surface Is Nothing Then Return
            SyncOptions() : Surface.SelectAll()
        End Sub

        Public Sub ClearSelection()
            If Surface IsNot Nothing Then Surface.ClearSelection()
        End Sub

        Public Function GetSelectedCells() As GridCell()
            If Surface Is Nothing Then Return {}
            Return (From cell In Surface.SelectedCells.Cast(Of DataGridViewCell)() Order By cell.RowIndex, cell.OwningColumn.DisplayIndex
                    Select New GridCell(cell.RowIndex, TryCast(cell.OwningColumn.Tag, GridColumn))).ToArray
        End Function

        Public Function GetSelectedCells(rowHandle As Integer) As GridColumn()
            Return (From c In GetSelectedCells() Where c.RowHandle = rowHandle Select c.Column).ToArray
        End Function

        Public Sub UnselectCell(rowHandle As Integer, column As GridColumn)
            If Surface IsNot Nothing AndAlso column IsNot Nothing AndAlso column.Col IsNot Nothing AndAlso rowHandle >= 0 AndAlso rowHandle < Surface.RowCount Then
                Surface(column.Col.Index, rowHandle).Selected = False
            End If
        End Sub

        Public Sub UnselectCell(cell As GridCell)
            UnselectCell(cell.RowHandle, cell.Column)
        End Sub

        ' ---- filter and sort ----

        Public Property ActiveFilterString As String
            Get
                Return mFilter
            End Get
            Set(value As String)
                mFilter = If(value, "") : ApplyFilter()
            End Set
        End Property

        Public Property ActiveFilterEnabled As Boolean
            Get
                Return mFilterOn
            End Get
            Set(value As Boolean)
                mFilterOn = value : ApplyFilter()
            End Set
        End Property

        ' A filter the rows can't take shows them all.
        Private Sub ApplyFilter()
            Dim dv = TryCast(Bs.List, DataView)
            If dv Is Nothing Then Return
            Try
                ' Only a DataView source is filtered. A list source keeps all its rows, whereas
                ' DevExpress filters any source. The string is read as a DataView.RowFilter
                ' expression, not in DevExpress's own criteria syntax.
                dv.RowFilter = If(mFilterOn, mFilter, "")
            Catch ex As Exception When TypeOf ex Is EvaluateException OrElse TypeOf ex Is SyntaxErrorException OrElse TypeOf ex Is ArgumentException
                dv.RowFilter = ""
            End Try
        End Sub

        Friend Sub ApplySort()
            Dim dv = TryCast(Bs.List, DataView)
            If dv Is Nothing Then Return
            Dim parts As New List(Of String)
            For Each s In SortInfo.List
                Dim p = Prop(s.Column.FieldName)
                If p IsNot Nothing Then parts.Add("[" & p.Name.Replace("]", "\]") & "]" & If(s.SortOrder = ColumnSortOrder.Descending, " DESC", ""))
            Next
            ' As with the filter, SortInfo only reaches a DataView. For a list source the sorted
            ' columns are ignored, unlike DevExpress, which sorts any source by them.
            dv.Sort = String.Join(", ", parts)
        End Sub

        ' ---- copy and export ----

        Private Function RowsText(rows As IEnumerable(Of Integer), sep As String) As String
            Dim b As New System.Text.StringBuilder
            For Each r In rows
                b.AppendLine(String.Join(sep, From c In VisibleOrder Select GetRowCellDisplayText(r, c)))
            Next
            Return b.ToString
        End Function

        ' The selected rows, one a line, their shown cells split by tabs.
        Public Sub CopyToClipboard()
            Dim t = RowsText(SelectedRows(), vbTab)
            If t <> "" Then Clipboard.SetText(t)
        End Sub

        ' A table in HTML, which spreadsheet programs open as a sheet.
        Public Sub ExportToXls(filePath As String)
            Dim enc = Function(s As String) Net.WebUtility.HtmlEncode(s)
            ' The file is HTML under whatever name it is given; DevExpress's ExportToXls writes a
            ' real Excel workbook in the binary XLS format.
            Dim b As New System.Text.StringBuilder("<html><head><meta charset=""utf-8""></head><body><table border=""1""><tr>")
            For Each c In VisibleOrder
                b.Append("<th>" & enc(c.Caption) & "</th>")
            Next
            b.AppendLine("</tr>")
            For r = 0 To RowCount - 1
                b.Append("<tr>")
                For Each c In VisibleOrder
                    b.Append("<td>" & enc(GetRowCellDisplayText(r, c)) & "</td>")
                Next
                b.AppendLine("</tr>")
            Next
            IO.File.WriteAllText(filePath, b.Append("</table></body></html>").ToString)
        End Sub

        ' A plain PDF: a heading line and one line for each row, 50 lines to a page.
        Public Sub ExportToPdf(filePath As String)
            ' DevExpress prints the grid with its layout, fonts and colours. The stub writes only
            ' Courier text lines, with characters outside code page 1252 replaced during encoding.
            Dim lines As New List(Of String) From {String.Join("   ", From c In VisibleOrder Select c.Caption)}
            lines.AddRange(RowsText(Enumerable.Range(0, RowCount), "   ").Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries))
            Dim objs As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", "", "<< /Type /Font /Subtype /Type1 /BaseFont /Courier >>"}
            Dim kids As New List(Of String)
            For p = 0 To Math.Max(0, (lines.Count - 1) \ 50)
                Dim t As New System.Text.StringBuilder("BT /F1 8 Tf 30 810 Td 11 TL")
                For Each l In lines.Skip(p * 50).Take(50)
                    t.Append(" (" & l.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") '")
                Next
                t.Append(" ET")
                objs.Add("<< /Length " & t.Length & " >>" & vbLf & "stream" & vbLf & t.ToString & vbLf & "endstream")
                objs.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " & objs.Count & " 0 R >>")
                kids.Add(objs.Count & " 0 R")
            Next
            objs(1) = "<< /Type /Pages /Kids [" & String.Join(" ", kids) & "] /Count " & kids.Count & " >>"
            Dim enc = System.Text.Encoding.GetEncoding(1252)
            Using f = IO.File.Create(filePath)
                Dim offs As New List(Of Long)
                Dim w = Sub(s As String)
                            Dim b = enc.GetBytes(s)
                            f.Write(b, 0, b.Length)
                        End Sub
                w("%PDF-1.4" & vbLf)
                For i = 0 To objs.Count - 1
                    offs.Add(f.Position) : w((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
                Next
                Dim x = f.Position
                w("xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o In offs
                    w(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                w("trailer << /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & x & vbLf & "%%EOF")
            End Using
        End Sub

        ' ---- what the table tells the view ----

        Friend Function ColumnAt(index As Integer) As GridColumn
            Return If(Surface Is Nothing OrElse index < 0, Nothing, TryCast(Surface.Columns(index).Tag, GridColumn))
        End Function

        Friend Sub FormatCell(e As DataGridViewCellFormattingEventArgs)
            Dim c = ColumnAt(e.ColumnIndex)
            If c Is Nothing OrElse e.RowIndex < 0 Then Return
            If TypeOf c.Col Is DataGridViewTextBoxColumn AndAlso ((c.DisplayFormat.FormatType <> FormatType.None AndAlso c.DisplayFormat.FormatString <> "") OrElse TypeOf c.ColumnEdit Is RepositoryItemLookUpEditBase) Then
                e.Value = DisplayOf(c, e.Value) : e.FormattingApplied = True
            End If
            ' Whatever editor a handler puts into the arguments is discarded, so a per-cell editor
            ' chosen here never takes effect. In DevExpress, CustomRowCellEdit exists to swap the
            ' cell's editor.
            RaiseEvent CustomRowCellEdit(Me, New Grid.CustomRowCellEditEventArgs(e.RowIndex, c, c.ColumnEdit))
            Dim a As New AppearanceObject
            StyleCell(e.RowIndex, c, a)
            If a.Options.UseBackColor Then e.CellStyle.BackColor = a.BackColor
            If a.Options.UseForeColor Then e.CellStyle.ForeColor = a.ForeColor
            If a.FontIfSet IsNot Nothing Then e.CellStyle.Font = a.FontIfSet
            Dim h = c.AppearanceCell.TextOptions.HAlignment
            h = AlignCell(e.RowIndex, c, h)
            If h <> HorzAlignment.Default Then e.CellStyle.Alignment = If(h = HorzAlignment.Far, DataGridViewContentAlignment.MiddleRight, If(h = HorzAlignment.Center, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleLeft))
        End Sub

        Friend Overridable Sub StyleCell(row As Integer, c As GridColumn, a As AppearanceObject)
        End Sub

        Friend Overridable Function AlignCell(row As Integer, c As GridColumn, h As HorzAlignment) As HorzAlignment
            Return h
        End Function

        Friend Overridable Sub PaintCell(e As DataGridViewCellPaintingEventArgs)
        End Sub

        ' Raises a cell-drawing event and draws the cell the way the handler left the arguments.
        Friend Sub CustomPaint(e As DataGridViewCellPaintingEventArgs, raise As Action(Of RowCellCustomDrawEventArgs))
            Dim a As New AppearanceObject With {.BackColor = e.CellStyle.BackColor, .ForeColor = e.CellStyle.ForeColor, .Font = e.CellStyle.Font}
            Dim text = If(TypeOf e.FormattedValue Is String, CStr(e.FormattedValue), "")
            Dim args As New RowCellCustomDrawEventArgs(e.Graphics, e.CellBounds, a, e.RowIndex, ColumnAt(e.ColumnIndex), e.Value, text)
            raise(args)
            If args.Handled Then e.Handled = True : Return
            Dim selected = (e.State And DataGridViewElementStates.Selected) <> 0
            If Not selected Then e.CellStyle.BackColor = a.BackColor : e.CellStyle.ForeColor = a.ForeColor
            ' A font set anew on each paint (a handler's New Font) restyles the cell and paints it again: set it only when it differs.
            If Not Equals(e.CellStyle.Font, a.Font) Then e.CellStyle.Font = a.Font
            If args.DisplayText <> text Then Tables.PaintText(e, args.DisplayText, a.Font, e.CellBounds, TextFormatFlags.Left)
        End Sub

        Friend Sub BeginEditCell(e As DataGridViewCellCancelEventArgs)
            Dim c = ColumnAt(e.ColumnIndex)
            If Not OptionsBehavior.Editable OrElse (c IsNot Nothing AndAlso Not c.OptionsColumn.AllowEdit) Then e.Cancel = True : Return
            ' As in FormatCell, an editor the handler assigns is not used, while DevExpress opens
            ' the cell with the editor the handler picked.
            RaiseEvent CustomRowCellEditForEditing(Me, New Grid.CustomRowCellEditEventArgs(e.RowIndex, c, If(c Is Nothing, Nothing, c.ColumnEdit)))
        End Sub

        Friend Sub EditorShown(e As DataGridViewEditingControlShowingEventArgs)
            RemoveHandler e.Control.TextChanged, AddressOf EditorTextChanged
            AddHandler e.Control.TextChanged, AddressOf EditorTextChanged
            RaiseEvent ShownEditor(Me, EventArgs.Empty)
        End Sub

        Private Sub EditorTextChanged(sender As Object, e As EventArgs)
            Dim s = Surface
            If s IsNot Nothing AndAlso s.IsCurrentCellInEditMode AndAlso s.EditingControl Is sender Then
                RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(s.CurrentCell.RowIndex, ColumnAt(s.CurrentCell.ColumnIndex), DirectCast(sender, Control).Text))
            End If
        End Sub

        ' A tick box changes its value at once, as the real grid's does: when the table turns dirty, or
        ' when it took a tick in without saying so (Mono: see GridSurface's click and space bar).
        Friend Sub DirtyChanged()
            Dim s = Surface
            If s Is Nothing OrElse Not TypeOf s.CurrentCell Is DataGridViewCheckBoxCell Then Return
            If Not s.IsCurrentCellDirty AndAlso Not (s.IsCurrentCellInEditMode AndAlso Not Equals(s.CurrentCell.EditedFormattedValue, s.CurrentCell.FormattedValue)) Then Return
            RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(s.CurrentCell.RowIndex, ColumnAt(s.CurrentCell.ColumnIndex), s.CurrentCell.EditedFormattedValue))
            s.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        Friend Sub CellChanged(e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim c = ColumnAt(e.ColumnIndex)
            Bs.EndEdit()
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(e.RowIndex, c, If(c Is Nothing, Nothing, GetRowCellValue(e.RowIndex, c))))
        End Sub

        Friend Sub SelChanged()
            If mBusy Then Return
            mBusy = True
            Try
                ' Every selection change is reported as Refresh with an invalid row handle.
                ' DevExpress reports Add or Remove with the affected row's handle when a single
                ' row changes.
                RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(CollectionChangeAction.Refresh, Invalid))
            Finally
                mBusy = False
            End Try
        End Sub

        Friend Sub LeavingRow(e As DataGridViewCellCancelEventArgs)
            Dim a As New RowAllowEventArgs(e.RowIndex)
            RaiseEvent BeforeLeaveRow(Me, a)
            If Not a.Allow Then e.Cancel = True
        End Sub

        Friend Sub WidthChanged(e As DataGridViewColumnEventArgs)
            Dim c = TryCast(e.Column.Tag, GridColumn)
            If c Is Nothing OrElse mSetting OrElse Control.MouseButtons <> MouseButtons.Left Then Return
            If Not mAutoWidth Then c.Width = e.Column.Width
            RaiseEvent ColumnWidthChanged(Me, New ColumnEventArgs(c))
        End Sub

        Friend Sub Scrolled()
            RaiseEvent TopRowChanged(Me, EventArgs.Empty)
        End Sub

        Friend Sub Sorted()
            ' Both events fire back to back after the table has already sorted. In DevExpress,
            ' StartSorting comes before the rows are reordered, so a handler here can't act on the
            ' order before the sort.
            RaiseEvent StartSorting(Me, EventArgs.Empty)
            RaiseEvent EndSorting(Me, EventArgs.Empty)
        End Sub

        ' A press on a column header may start dragging it.
        Friend Sub HeaderPressed(index As Integer)
            Dim c = ColumnAt(index)
            If c IsNot Nothing AndAlso OptionsCustomization.AllowColumnMoving Then RaiseEvent DragObjectStart(Me, New DragObjectStartEventArgs(c))
        End Sub

        ' Takes the order the user dragged the columns into.
        Friend Sub ColumnMoved()
            If mSetting OrElse Control.MouseButtons <> MouseButtons.Left Then Return
            VisibleOrder.Clear()
            VisibleOrder.AddRange(From col In Surface.Columns.Cast(Of DataGridViewColumn)() Where col.Visible AndAlso col.Tag IsNot Nothing Order By col.DisplayIndex Select DirectCast(col.Tag, GridColumn))
        End Sub

        Friend Overridable Sub HeaderClicked(row As Integer)
        End Sub

        ' A double click on a cell with a button editor presses the editor's first button.
        Friend Sub CellDoubleClicked(e As DataGridViewCellEventArgs)
            Dim c = ColumnAt(e.ColumnIndex), b = If(c Is Nothing, Nothing, TryCast(c.ColumnEdit, RepositoryItemButtonEdit))
            If b Is Nothing OrElse TypeOf b Is RepositoryItemPopupBase OrElse e.RowIndex < 0 Then Return
            Dim a As New XtraEditors.Controls.ButtonPressedEventArgs(If(b.Buttons.Count > 0, b.Buttons(0), Nothing))
            b.RaiseButtonPressed(Surface, a) : b.RaiseButtonClick(Surface, a)
        End Sub
    End Class

End Namespace
