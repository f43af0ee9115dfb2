' Stand-in for the DevExpress control library: DevExpress.XtraGrid.Views.Grid, the table view with
' its row styling and drawing events and its master-detail rows. A master row (a row of a table
' with child relations) opens its detail rows in a second table below the first: the user clicks
' the row's indicator, the program calls ExpandMasterRow.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum DrawFocusRectStyle
        None
        CellFocus
        RowFocus
        RowFullFocus
    End Enum

    Public Enum GridMultiSelectMode
        RowSelect
        CellSelect
    End Enum

    Public Enum GroupDrawMode
        [Default]
        Standard
        Office
    End Enum

    Public Class GridViewAppearances
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
    End Class

    Public Class RowStyleEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer, appearance As AppearanceObject)
            Me.RowHandle = rowHandle : Me.Appearance = appearance
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As AppearanceObject
    End Class

    Public Class RowCellStyleEventArgs
        Inherits RowStyleEventArgs
        Public Sub New(rowHandle As Integer, column As GridColumn, appearance As AppearanceObject)
            MyBase.New(rowHandle, appearance)
            Me.Column = column
        End Sub
        Public ReadOnly Property Column As GridColumn
    End Class

    Public Class CustomMasterRowEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer, relationIndex As Integer)
            Me.RowHandle = rowHandle : Me.RelationIndex = relationIndex
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property RelationIndex As Integer
    End Class
    Public Delegate Sub CustomMasterRowEventHandler(sender As Object, e As CustomMasterRowEventArgs)

    Public Class MasterRowCanExpandEventArgs
        Inherits CustomMasterRowEventArgs
        Public Sub New(rowHandle As Integer, relationIndex As Integer)
            MyBase.New(rowHandle, relationIndex)
        End Sub
        Public Property Allow As Boolean = True
    End Class
    Public Delegate Sub MasterRowCanExpandEventHandler(sender As Object, e As MasterRowCanExpandEventArgs)

    Public Class CustomRowCellEditEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer, column As GridColumn, repositoryItem As RepositoryItem)
            Me.RowHandle = rowHandle : Me.Column = column : Me.RepositoryItem = repositoryItem
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public Property RepositoryItem As RepositoryItem
    End Class

    Public Class IndicatorObjectInfoArgs
        Public Property DisplayText As String = ""
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    Public Class RowIndicatorCustomDrawEventArgs
        Inherits EventArgs
        Public Sub New(graphics As Graphics, bounds As Rectangle, rowHandle As Integer)
            Me.Graphics = graphics : Me.Bounds = bounds : Me.RowHandle = rowHandle
        End Sub
        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Info As New IndicatorObjectInfoArgs
        Public Property Handled As Boolean
    End Class

    Public Class GridMenuItemClickEventArgs
        Inherits EventArgs
        Public Sub New(column As GridColumn)
            Me.Column = column
        End Sub
        Public ReadOnly Property Column As GridColumn
        Public Property Handled As Boolean
    End Class

    Public Class GridView
        Inherits ColumnView

        Private mExpRow As Integer = Invalid, mDetail As GridView

        Public Sub New()
        End Sub
        Public Sub New(grid As GridControl)
            GridControl = grid
        End Sub

        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property OptionsDetail As New ViewOptionsDetail
        Public Property FocusRectStyle As DrawFocusRectStyle = DrawFocusRectStyle.CellFocus
        Public Property GroupFormat As String = "{0}: [#image]{1} {2}"
        Public Property IndicatorWidth As Integer = -1
        Public Property DetailHeight As Integer = 350

        Public Event RowStyle(sender As Object, e As RowStyleEventArgs)
        Public Event RowCellStyle(sender As Object, e As RowCellStyleEventArgs)
        Public Event CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs)
        Public Event CustomDrawRowIndicator(sender As Object, e As RowIndicatorCustomDrawEventArgs)
        Public Event RowCellDefaultAlignment(sender As Object, e As RowCellAlignmentEventArgs)
        Public Event MasterRowExpanding As MasterRowCanExpandEventHandler
        Public Event MasterRowExpanded As CustomMasterRowEventHandler
        Public Event MasterRowCollapsing As MasterRowCanExpandEventHandler
        ''' <summary>
        ''' This stub never raises GridMenuItemClick; DevExpress raises it when an item of the
        ''' grid's column menu is clicked.
        ''' </summary>
        Public Event GridMenuItemClick(sender As Object, e As GridMenuItemClickEventArgs)

        Friend Overrides Sub StyleCell(row As Integer, c As GridColumn, a As AppearanceObject)
            ' Here RowStyle is raised once for every styled cell, just before RowCellStyle with
            ' the same appearance object, while DevExpress raises RowStyle once per row.
            RaiseEvent RowStyle(Me, New RowStyleEventArgs(row, a))
            RaiseEvent RowCellStyle(Me, New RowCellStyleEventArgs(row, c, a))
        End Sub

        Friend Overrides Function AlignCell(row As Integer, c As GridColumn, h As HorzAlignment) As HorzAlignment
            Dim e As New RowCellAlignmentEventArgs(row, c, h)
            RaiseEvent RowCellDefaultAlignment(Me, e)
            Return e.HorzAlignment
        End Function

        Friend Overrides Sub SyncOptions()
            MyBase.SyncOptions()
            Dim s = Surface
            If s Is Nothing Then Return
            If IndicatorWidth > 0 AndAlso s.RowHeadersWidth <> IndicatorWidth Then s.RowHeadersWidth = IndicatorWidth
            With Appearance
                If .Row.Options.UseBackColor Then s.DefaultCellStyle.BackColor = .Row.BackColor
                If .Row.Options.UseForeColor Then s.DefaultCellStyle.ForeColor = .Row.ForeColor
                If .Row.FontIfSet IsNot Nothing Then s.DefaultCellStyle.Font = .Row.FontIfSet
                If .FocusedRow.Options.UseBackColor Then s.DefaultCellStyle.SelectionBackColor = .FocusedRow.BackColor
                If .FocusedRow.Options.UseForeColor Then s.DefaultCellStyle.SelectionForeColor = .FocusedRow.ForeColor
                If .Empty.Options.UseBackColor AndAlso .Empty.BackColor.A = 255 Then s.BackgroundColor = .Empty.BackColor
                If .HorzLine.Options.UseForeColor AndAlso .HorzLine.ForeColor.A = 255 Then s.GridColor = .HorzLine.ForeColor
            End With
        End Sub

        Protected Overrides ReadOnly Property ShowHeaders As Boolean
            Get
                Return MyBase.ShowHeaders OrElse Relations() IsNot Nothing
            End Get
        End Property

        ' The child relations of the rows, if they have any.
        Private Function Relations() As DataRelationCollection
            Dim dv = TryCast(Bs.List, DataView)
            Return If(dv Is Nothing OrElse dv.Table Is Nothing OrElse dv.Table.ChildRelations.Count = 0, Nothing, dv.Table.ChildRelations)
        End Function

        Friend Overrides Sub PaintCell(e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 Then Return
            If e.ColumnIndex >= 0 Then CustomPaint(e, Sub(a) RaiseEvent CustomDrawCell(Me, a)) : Return
            Dim args As New RowIndicatorCustomDrawEventArgs(e.Graphics, e.CellBounds, e.RowIndex)
            RaiseEvent CustomDrawRowIndicator(Me, args)
            If args.Handled Then e.Handled = True : Return
            Dim mark = If(Relations() Is Nothing, "", If(e.RowIndex = mExpRow, "-", "+"))
            If args.Info.DisplayText = "" AndAlso mark = "" Then Return
            Tables.PaintText(e, (mark & " " & args.Info.DisplayText).Trim, args.Info.Appearance.FontIfSet, e.CellBounds, TextFormatFlags.HorizontalCenter)
        End Sub

        Friend Overrides Sub HeaderClicked(row As Integer)
            If Relations() Is Nothing Then Return
            If row = mExpRow Then CollapseMasterRow(row) Else ExpandMasterRow(row)
        End Sub

        ' ---- master-detail ----

        Public Sub ExpandMasterRow(rowHandle As Integer)
            ExpandMasterRow(rowHandle, 0)
        End Sub

        Public Sub ExpandMasterRow(rowHandle As Integer, relationIndex As Integer)
            Dim rels = Relations(), r = TryCast(GetRow(rowHandle), DataRowView)
            If rels Is Nothing OrElse r Is Nothing OrElse relationIndex < 0 OrElse relationIndex >= rels.Count Then Return
            Dim child = r.CreateChildView(rels(relationIndex))
            If child.Count = 0 AndAlso Not OptionsDetail.AllowExpandEmptyDetails Then Return
            Dim e As New MasterRowCanExpandEventArgs(rowHandle, relationIndex)
            RaiseEvent MasterRowExpanding(Me, e)
            If Not e.Allow Then Return
            ' Expanding a row first closes whatever detail is open, so this stub keeps at most one
            ' master row expanded; DevExpress, by default, lets several master rows stay expanded
            ' at once.
            CloseDetail()
            mDetail = New GridView With {.LevelName = rels(relationIndex).RelationName, .mParent = Me, .mGrid = mGrid}
            mExpRow = rowHandle
            If mGrid IsNot Nothing AndAlso Surface IsNot Nothing Then mGrid.ShowDetail(Me, mDetail)
            mDetail.SetSource(child)
            If mGrid IsNot Nothing Then mGrid.RaiseViewRegistered(mDetail)
            If Surface IsNot Nothing Then Surface.InvalidateRow(rowHandle)
            RaiseEvent MasterRowExpanded(Me, New CustomMasterRowEventArgs(rowHandle, relationIndex))
        End Sub

        Public Sub CollapseMasterRow(rowHandle As Integer)
            If rowHandle <> mExpRow OrElse mDetail Is Nothing Then Return
            ' The collapsing event always reports relation 0 here, even when another relation was
            ' expanded, unlike DevExpress, which passes the relation being collapsed.
            Dim e As New MasterRowCanExpandEventArgs(rowHandle, 0)
            RaiseEvent MasterRowCollapsing(Me, e)
            If e.Allow Then CloseDetail()
        End Sub

        Public Sub CollapseAllDetails()
            CollapseMasterRow(mExpRow)
        End Sub

        Friend Overrides Sub CloseDetail()
            If mDetail Is Nothing Then Return
            mDetail.CloseDetail()
            If mGrid IsNot Nothing AndAlso Surface IsNot Nothing Then mGrid.CloseDetails(Surface)
            If Surface IsNot Nothing AndAlso mExpRow >= 0 AndAlso mExpRow < Surface.RowCount Then Surface.InvalidateRow(mExpRow)
            mDetail = Nothing : mExpRow = Invalid
        End Sub

        Public Function GetDetailView(rowHandle As Integer, relationIndex As Integer) As BaseView
            ' The relation index is ignored in this stub: the one open detail is returned for the
            ' expanded row whatever relation is asked for, where DevExpress looks up the detail of
            ' that relation.
            Return If(rowHandle = mExpRow, mDetail, Nothing)
        End Function

        ' Rows are not drawn in groups here, so no group row opens or closes.
        Public Sub SetRowExpanded(rowHandle As Integer, expanded As Boolean)
        End Sub

        ' With no group rows, every valid handle is a data row's, and a data row stands for itself.
        Public Function IsValidRowHandle(rowHandle As Integer) As Boolean
            ' Negative handles are rejected here, whereas DevExpress treats its negative handles,
            ' such as those of group rows, as valid.
            Return rowHandle >= 0 AndAlso rowHandle < RowCount
        End Function

        Public ReadOnly Property DataRowCount As Integer
            Get
                Return RowCount
            End Get
        End Property

        Public Function GetDataRowHandleByGroupRowHandle(rowHandle As Integer) As Integer
            Return rowHandle
        End Function

        ' The value the row is grouped by: that of the first grouping column.
        Public Function GetGroupRowValue(rowHandle As Integer) As Object
            Return If(GroupCount = 0, Nothing, GetRowCellValue(rowHandle, SortInfo.List(0).Column))
        End Function

        Public Function CalcHitInfo(pt As Point) As ViewInfo.GridHitInfo
            Dim h = If(Surface Is Nothing, Nothing, Surface.HitTest(pt.X, pt.Y))
            Return New ViewInfo.GridHitInfo(pt, If(h Is Nothing OrElse h.RowIndex < 0, Invalid, h.RowIndex), If(h Is Nothing, Nothing, ColumnAt(h.ColumnIndex)))
        End Function

        Public Function GetViewInfo() As ViewInfo.GridViewInfo
            Return New ViewInfo.GridViewInfo(If(Surface Is Nothing, 0, Surface.DisplayedRowCount(True)))
        End Function
    End Class

End Namespace
