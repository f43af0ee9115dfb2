' Stand-in for the DevExpress control library: DevExpress.XtraGrid.Views.Base, the view classes a
' grid control shows its rows through, with their options, enumerations and event arguments.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum ScrollVisibility
        Never
        Always
        Auto
    End Enum

    Public Enum ShowButtonModeEnum
        [Default]
        ShowAlways
        ShowForFocusedRow
        ShowForFocusedCell
        ShowOnlyInEditor
    End Enum

    Public Enum ShowFilterPanelMode
        [Default]
        ShowAlways
        Never
    End Enum

    ' The view's options; the ones a plain table can show are applied before each paint.
    Public Class ViewOptionsBehavior
        Public Property Editable As Boolean = True
        Public Property EditorShowMode As EditorShowMode
        Public Property FieldAutoHeight As Boolean
    End Class

    Public Class ViewOptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowColumnResizing As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowRowSizing As Boolean
        Public Property AllowSort As Boolean = True
    End Class

    Public Class ViewOptionsDetail
        Public Property AllowExpandEmptyDetails As Boolean
        Public Property ShowDetailTabs As Boolean = True
    End Class

    Public Class ViewOptionsFilter
        Public Property AllowColumnMRUFilterList As Boolean = True
        Public Property AllowFilterEditor As Boolean = True
        Public Property AllowMRUFilterList As Boolean = True
    End Class

    Public Class ViewOptionsMenu
        Public Property EnableColumnMenu As Boolean = True
        Public Property EnableFooterMenu As Boolean = True
        Public Property EnableGroupPanelMenu As Boolean = True
    End Class

    Public Class ViewOptionsNavigation
        Public Property AutoFocusNewRow As Boolean
    End Class

    Public Class ViewOptionsSelection
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property EnableAppearanceFocusedRow As Boolean = True
        Public Property EnableAppearanceHideSelection As Boolean = True
        Public Property MultiSelect As Boolean
        Public Property MultiSelectMode As Grid.GridMultiSelectMode
        Public Property UseIndicatorForSelection As Boolean = True
    End Class

    Public Class ViewOptionsView
        Public Property ColumnAutoWidth As Boolean = True
        Public Property GroupDrawMode As Grid.GroupDrawMode
        Public Property RowAutoHeight As Boolean
        Public Property ShowColumnHeaders As Boolean = True
        Public Property ShowDetailButtons As Boolean = True
        Public Property ShowFieldCaptions As Boolean = True
        Public Property ShowFilterPanelMode As ShowFilterPanelMode
        Public Property ShowFooter As Boolean
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowGroupedColumns As Boolean
        Public Property ShowIndicator As Boolean = True
        Public Property ShowLines As Boolean = True
        Public Property ShowQuickCustomizeButton As Boolean = True
    End Class

    Public Class GridCell
        Public Sub New(rowHandle As Integer, column As GridColumn)
            Me.RowHandle = rowHandle : Me.Column = column
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public Sub New(prevFocusedRowHandle As Integer, focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle : Me.FocusedRowHandle = focusedRowHandle
        End Sub
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
    End Class
    Public Delegate Sub FocusedRowChangedEventHandler(sender As Object, e As FocusedRowChangedEventArgs)

    Public Class FocusedColumnChangedEventArgs
        Inherits EventArgs
        Public Sub New(prevFocusedColumn As GridColumn, focusedColumn As GridColumn)
            Me.PrevFocusedColumn = prevFocusedColumn : Me.FocusedColumn = focusedColumn
        End Sub
        Public ReadOnly Property PrevFocusedColumn As GridColumn
        Public ReadOnly Property FocusedColumn As GridColumn
    End Class
    Public Delegate Sub FocusedColumnChangedEventHandler(sender As Object, e As FocusedColumnChangedEventArgs)

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle : Me.Column = column : Me.Value = value
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
    End Class
    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

    Public Class ColumnEventArgs
        Inherits EventArgs
        Public Sub New(column As GridColumn)
            Me.Column = column
        End Sub
        Public ReadOnly Property Column As GridColumn
    End Class

    Public Class RowAllowEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public Property Allow As Boolean = True
    End Class

    Public Class RowCellAlignmentEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer, column As GridColumn, alignment As HorzAlignment)
            Me.RowHandle = rowHandle : Me.Column = column : HorzAlignment = alignment
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public Property HorzAlignment As HorzAlignment
    End Class

    Public Class DragObjectStartEventArgs
        Inherits EventArgs
        Public Sub New(dragObject As Object)
            Me.DragObject = dragObject
        End Sub
        Public ReadOnly Property DragObject As Object
        Public Property Allow As Boolean = True
    End Class

    ' A cell about to be drawn: setting Appearance or DisplayText changes how it is drawn, Handled
    ' leaves the drawing to the handler.
    Public Class RowCellCustomDrawEventArgs
        Inherits EventArgs
        Public Sub New(graphics As Graphics, bounds As Rectangle, appearance As AppearanceObject, rowHandle As Integer, column As GridColumn, cellValue As Object, displayText As String)
            Me.Graphics = graphics : Me.Bounds = bounds : Me.Appearance = appearance : Me.RowHandle = rowHandle
            Me.Column = column : Me.CellValue = cellValue : Me.DisplayText = displayText
            Cache = New DevExpress.Utils.Drawing.GraphicsCache(graphics)
        End Sub
        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property Cache As DevExpress.Utils.Drawing.GraphicsCache
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public Property DisplayText As String
        Public Property Handled As Boolean
    End Class

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Friend mGrid As GridControl
        Friend mParent As BaseView

        Public Property Name As String = ""
        Public Property LevelName As String = ""
        Public Property ViewCaption As String
        Public Property BorderStyle As XtraEditors.Controls.BorderStyles

        Public Property GridControl As GridControl
            Get
                Return mGrid
            End Get
            Set(value As GridControl)
                mGrid = value
            End Set
        End Property

        ' The master view of a detail view.
        Public ReadOnly Property ParentView As BaseView
            Get
                Return mParent
            End Get
        End Property

        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event GotFocus As EventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Event MouseDown As MouseEventHandler
        Public Event MouseMove As MouseEventHandler
        Public Event MouseUp As MouseEventHandler

        ' Passes on what the user did on the table that shows this view.
        Friend Sub RaiseInput(kind As String, e As EventArgs)
            ' Mouse positions arrive relative to the table that raised them, so on a detail table
            ' docked below the main one they are offset from the control's own coordinates.
            ' DevExpress gives a view's mouse events in grid control coordinates, which here only
            ' GridControl.Relay reproduces, by adding the table's Left and Top.
            Select Case kind
                Case "Click" : RaiseEvent Click(Me, e)
                Case "DoubleClick" : RaiseEvent DoubleClick(Me, e)
                Case "GotFocus" : RaiseEvent GotFocus(Me, e)
                Case "KeyDown" : RaiseEvent KeyDown(Me, CType(e, KeyEventArgs))
                Case "KeyPress" : RaiseEvent KeyPress(Me, CType(e, KeyPressEventArgs))
                Case "MouseDown" : RaiseEvent MouseDown(Me, CType(e, MouseEventArgs))
                Case "MouseMove" : RaiseEvent MouseMove(Me, CType(e, MouseEventArgs))
                Case "MouseUp" : RaiseEvent MouseUp(Me, CType(e, MouseEventArgs))
            End Select
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
