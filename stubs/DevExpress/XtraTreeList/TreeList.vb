' Stand-in for the DevExpress control library: DevExpress.XtraTreeList.TreeList, a tree whose nodes
' have a value in each column. It is drawn as a DataGridView with one row for each node that is
' showing, the first column indented by the node's level with a box that opens and closes it; with
' OptionsBehavior.DragNodes a node can be dragged onto another (or onto the empty space, for the
' top level).
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes

Namespace DevExpress.XtraTreeList

    Public Enum ScrollVisibility
        Never
        Always
        Auto
    End Enum

    Public Class TreeListOptionsBehavior
        Public Property DragNodes As Boolean
    End Class

    Public Class TreeListOptionsMenu
        Public Property EnableColumnMenu As Boolean = True
        Public Property EnableFooterMenu As Boolean = True
    End Class

    Public Class TreeListOptionsView
        Public Property ShowIndicator As Boolean = True
    End Class

    Public Class TreeListAppearances
        Public ReadOnly Property FocusedCell As New AppearanceObject
    End Class

    Public Class NodeEventArgs
        Inherits EventArgs
        Public Sub New(node As TreeListNode)
            Me.Node = node
        End Sub
        Public ReadOnly Property Node As TreeListNode
    End Class

    Public Class BeforeDragNodeEventArgs
        Inherits NodeEventArgs
        Public Sub New(node As TreeListNode)
            MyBase.New(node)
        End Sub
        Public Property CanDrag As Boolean = True
    End Class

    Public Class FocusedNodeChangedEventArgs
        Inherits NodeEventArgs
        Public Sub New(oldNode As TreeListNode, node As TreeListNode)
            MyBase.New(node)
            Me.OldNode = oldNode
        End Sub
        Public ReadOnly Property OldNode As TreeListNode
    End Class

    Public Class CellValueChangedEventArgs
        Inherits NodeEventArgs
        Public Sub New(node As TreeListNode, column As TreeListColumn, value As Object)
            MyBase.New(node)
            Me.Column = column : Me.Value = value
        End Sub
        Public ReadOnly Property Column As TreeListColumn
        Public ReadOnly Property Value As Object
    End Class

    Public Class ColumnChangedEventArgs
        Inherits EventArgs
        Public Sub New(column As TreeListColumn)
            Me.Column = column
        End Sub
        Public ReadOnly Property Column As TreeListColumn
    End Class

    Public Class CustomDrawNodeCellEventArgs
        Inherits NodeEventArgs
        Public Sub New(node As TreeListNode, column As TreeListColumn, graphics As Graphics, bounds As Rectangle, appearance As AppearanceObject, cellText As String)
            MyBase.New(node)
            Me.Column = column : Me.Graphics = graphics : Me.Bounds = bounds : Me.Appearance = appearance : Me.CellText = cellText
        End Sub
        Public ReadOnly Property Column As TreeListColumn
        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property CellText As String
        Public Property Handled As Boolean
    End Class

    ''' <summary>
    ''' Nothing in this stub raises an event with this class or the cell style arguments below,
    ''' while DevExpress passes them to its node check and cell style events.
    ''' </summary>
    Public Class CheckNodeEventArgs
        Inherits NodeEventArgs
        Public Sub New(node As TreeListNode)
            MyBase.New(node)
        End Sub
        Public Property CanCheck As Boolean = True
    End Class

    Public Class GetCustomNodeCellStyleEventArgs
        Inherits NodeEventArgs
        Public Sub New(node As TreeListNode, column As TreeListColumn, appearance As AppearanceObject)
            MyBase.New(node)
            Me.Column = column : Me.Appearance = appearance
        End Sub
        Public ReadOnly Property Column As TreeListColumn
        Public ReadOnly Property Appearance As AppearanceObject
    End Class

    ' The selected nodes: the focused one.
    Public Class TreeListMultiSelection
        Inherits List(Of TreeListNode)
    End Class

    Public Class TreeList
        Inherits Panel
        Implements ISupportInitialize

        Private Const Indent As Integer = 16
        Private ReadOnly mGrid As TreeSurface
        Private mFocused As TreeListNode, mLastCol As TreeListColumn, mNextId, mLoad As Integer
        Private mDirty, mSync As Boolean, mLoadFocus As TreeListNode
        Friend Shown As New List(Of TreeListNode)

        Public Sub New()
            Columns = New TreeListColumnCollection(Me)
            Nodes = New TreeListNodes(Me, Nothing)
            mGrid = New TreeSurface(Me) With {.Dock = DockStyle.Fill}
            Controls.Add(mGrid)
        End Sub

        Public ReadOnly Property Columns As TreeListColumnCollection
        Public ReadOnly Property Nodes As TreeListNodes
        Public ReadOnly Property OptionsBehavior As New TreeListOptionsBehavior
        ''' <summary>
        ''' Never read here, and the table shows no column or footer menus, while DevExpress offers
        ''' those menus on a right-click when these options are true.
        ''' </summary>
        Public ReadOnly Property OptionsMenu As New TreeListOptionsMenu
        Public ReadOnly Property OptionsView As New TreeListOptionsView
        Public ReadOnly Property Appearance As New TreeListAppearances
        Public Property StateImageList As Object
        ''' <summary>
        ''' Stored but never read, so the table shows its own scroll bars as needed, while
        ''' DevExpress shows or hides the horizontal bar by this value.
        ''' </summary>
        Public Property HorzScrollVisibility As ScrollVisibility = ScrollVisibility.Auto

        Public Event FocusedNodeChanged(sender As Object, e As FocusedNodeChangedEventArgs)
        Public Event AfterFocusNode(sender As Object, e As NodeEventArgs)
        Public Event CellValueChanged(sender As Object, e As CellValueChangedEventArgs)
        Public Event ColumnChanged(sender As Object, e As ColumnChangedEventArgs)
        Public Event CustomDrawNodeCell(sender As Object, e As CustomDrawNodeCellEventArgs)
        Public Event BeforeDragNode(sender As Object, e As BeforeDragNodeEventArgs)
        Public Event AfterDragNode(sender As Object, e As NodeEventArgs)
        Public Event DragCancelNode As EventHandler

        ' ---- nodes ----

        Public Function AppendNode(nodeData As Object, parentNode As TreeListNode) As TreeListNode
            Dim n As New TreeListNode(Me, mNextId)
            mNextId += 1
            If TypeOf nodeData Is DataRow Then nodeData = DirectCast(nodeData, DataRow).ItemArray
            If TypeOf nodeData Is IEnumerable AndAlso Not TypeOf nodeData Is String Then
                n.Values.AddRange(DirectCast(nodeData, IEnumerable).Cast(Of Object))
            Else
                n.Values.Add(nodeData)
            End If
            Dim owner = If(parentNode Is Nothing, Nodes, parentNode.Nodes)
            owner.Add(n)
            If mFocused Is Nothing Then FocusedNode = n
            Return n
        End Function

        Public Function AppendNode(nodeData As Object, parentNodeId As Integer) As TreeListNode
            Return AppendNode(nodeData, FindNodeByID(parentNodeId))
        End Function

        Public Function AppendNode(nodeData As Object, parentNodeId As Integer, imageIndex As Integer, selectImageIndex As Integer, stateImageIndex As Integer) As TreeListNode
            Dim n = AppendNode(nodeData, parentNodeId)
            n.ImageIndex = imageIndex : n.SelectImageIndex = selectImageIndex : n.StateImageIndex = stateImageIndex
            Return n
        End Function

        Public Sub ClearNodes()
            Nodes.Clear()
        End Sub

        ' While loading, the nodes are drawn and the focus events raised only at the end.
        Public Sub BeginUnboundLoad()
            If mLoad = 0 Then mLoadFocus = mFocused
            mLoad += 1
        End Sub

        Public Sub EndUnboundLoad()
            mLoad = Math.Max(mLoad - 1, 0)
            If mLoad = 0 Then
                NodesChanged()
                If mFocused IsNot mLoadFocus Then RaiseFocus(mLoadFocus)
            End If
        End Sub

        Private Iterator Function AllNodes(list As TreeListNodes, Optional onlyShown As Boolean = False) As IEnumerable(Of TreeListNode)
            For Each n In list.List
                Yield n
                If Not onlyShown OrElse n.Expanded Then
                    For Each c In AllNodes(n.Nodes, onlyShown)
                        Yield c
                    Next
                End If
            Next
        End Function

        Public Sub ExpandAll()
            For Each n In AllNodes(Nodes)
                n.Expanded = True
            Next
        End Sub

        Public Function FindNodeByID(nodeID As Integer) As TreeListNode
            Return AllNodes(Nodes).FirstOrDefault(Function(n) n.Id = nodeID)
        End Function

        Public Function GetNodeByVisibleIndex(visibleIndex As Integer) As TreeListNode
            Return AllNodes(Nodes, True).ElementAtOrDefault(visibleIndex)
        End Function

        Public Property FocusedNode As TreeListNode
            Get
                Return mFocused
            End Get
            Set(value As TreeListNode)
                If value Is mFocused Then Return
                Dim old = mFocused
                mFocused = value
                Dim p = If(value Is Nothing, Nothing, value.ParentNode)
                While p IsNot Nothing
                    If Not p.Expanded Then p.Expanded = True
                    p = p.ParentNode
                End While
                ShowFocus()
                If mLoad = 0 Then RaiseFocus(old)
            End Set
        End Property

        Private Sub RaiseFocus(old As TreeListNode)
            RaiseEvent FocusedNodeChanged(Me, New FocusedNodeChangedEventArgs(old, mFocused))
            RaiseEvent AfterFocusNode(Me, New NodeEventArgs(mFocused))
        End Sub

        ''' <summary>
        ''' A new list is built on each read, so adding to it selects nothing. DevExpress's
        ''' selection collection does change which nodes are selected.
        ''' </summary>
        Public ReadOnly Property Selection As TreeListMultiSelection
            Get
                Dim s As New TreeListMultiSelection
                If mFocused IsNot Nothing Then s.Add(mFocused)
                Return s
            End Get
        End Property

        ' ---- keeping the table in step ----

        Friend Sub NodesChanged()
            mDirty = True : mGrid.Invalidate()
        End Sub

        Friend Sub NodesCleared()
            mFocused = Nothing : NodesChanged()
        End Sub

        Friend Sub ColumnsChanged()
            mGrid.Tag = Nothing : NodesChanged()
        End Sub

        Friend Sub ValueSet(n As TreeListNode, index As Integer, value As Object)
            Dim row = Shown.IndexOf(n), c = If(index < Columns.Count, Columns(index), Nothing)
            If Not mDirty AndAlso row >= 0 AndAlso row < mGrid.RowCount AndAlso c IsNot Nothing AndAlso c.Visible Then
                mSync = True
                mGrid(GridIndex(c), row).Value = value
                mSync = False
            End If
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(n, c, value))
        End Sub

        Private Function GridIndex(c As TreeListColumn) As Integer
            For Each g As DataGridViewColumn In mGrid.Columns
                If g.Tag Is c Then Return g.Index
            Next
            Return -1
        End Function

        ' Fills the table again with the nodes that show.
        Friend Sub Refill()
            If mLoad > 0 Then Return
            mDirty = False : mSync = True
            Try
                If mGrid.Tag Is Nothing Then
                    mGrid.Columns.Clear()
                    For Each c In Columns.List.Where(Function(x) x.Visible).OrderBy(Function(x) x.VisibleIndex)
                        mGrid.Columns.Add(New DataGridViewTextBoxColumn With {.Tag = c, .HeaderText = c.Caption, .FillWeight = Math.Max(c.Width, 1),
                                          .MinimumWidth = Math.Max(c.MinWidth, 2), .ReadOnly = Not c.OptionsColumn.AllowEdit, .Resizable = If(c.OptionsColumn.AllowSize, DataGridViewTriState.True, DataGridViewTriState.False),
                                          .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill, .SortMode = DataGridViewColumnSortMode.NotSortable})
                    Next
                    mGrid.Tag = True
                End If
                mGrid.RowHeadersVisible = OptionsView.ShowIndicator
                Shown = AllNodes(Nodes, True).ToList
                mGrid.Rows.Clear()
                For Each n In Shown
                    Dim r = mGrid.Rows(mGrid.Rows.Add())
                    For Each g As DataGridViewColumn In mGrid.Columns
                        r.Cells(g.Index).Value = n.GetValue(DirectCast(g.Tag, TreeListColumn).AbsoluteIndex)
                    Next
                Next
                ShowFocus()
            Finally
                mSync = False
            End Try
        End Sub

        Private Sub ShowFocus()
            If mDirty OrElse mLoad > 0 Then Return
            Dim row = Shown.IndexOf(mFocused)
            mSync = True
            Try
                If row < 0 OrElse mGrid.ColumnCount = 0 Then
                    mGrid.ClearSelection()
                Else
                    mGrid.CurrentCell = mGrid(If(mGrid.CurrentCell Is Nothing, XtraGrid.Tables.FirstColumn(mGrid).Index, mGrid.CurrentCell.ColumnIndex), row)
                End If
            Catch ex As InvalidOperationException
            End Try
            mSync = False
        End Sub

        ' ---- what the table tells the tree ----

        Friend Sub GridCellChanged()
            If mSync OrElse mGrid.CurrentCell Is Nothing Then Return
            Dim row = mGrid.CurrentCell.RowIndex
            If row >= 0 AndAlso row < Shown.Count Then FocusedNode = Shown(row)
            Dim c = TryCast(mGrid.Columns(mGrid.CurrentCell.ColumnIndex).Tag, TreeListColumn)
            ' Raised here when the current cell moves to another column, while DevExpress raises
            ' ColumnChanged when a column's settings change and reports a move between columns as
            ' FocusedColumnChanged.
            If c IsNot mLastCol Then mLastCol = c : RaiseEvent ColumnChanged(Me, New ColumnChangedEventArgs(c))
        End Sub

        Friend Sub GridValueChanged(e As DataGridViewCellEventArgs)
            If mSync OrElse e.RowIndex < 0 OrElse e.RowIndex >= Shown.Count OrElse e.ColumnIndex < 0 Then Return
            Dim c = DirectCast(mGrid.Columns(e.ColumnIndex).Tag, TreeListColumn)
            mSync = True
            Try
                Shown(e.RowIndex).SetValue(c, mGrid(e.ColumnIndex, e.RowIndex).Value)
            Finally
                mSync = False
            End Try
        End Sub

        ' Draws the first column indented with the open/close box and state image; raises the
        ' drawing event for every cell.
        Friend Sub PaintCell(e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.RowIndex >= Shown.Count Then Return
            Dim n = Shown(e.RowIndex), c = DirectCast(mGrid.Columns(e.ColumnIndex).Tag, TreeListColumn)
            Dim selected = (e.State And DataGridViewElementStates.Selected) <> 0
            Dim a As New AppearanceObject With {.BackColor = e.CellStyle.BackColor, .ForeColor = e.CellStyle.ForeColor}
            If selected AndAlso Appearance.FocusedCell.Options.UseBackColor Then e.CellStyle.SelectionBackColor = Appearance.FocusedCell.BackColor
            If selected AndAlso Appearance.FocusedCell.Options.UseForeColor Then e.CellStyle.SelectionForeColor = Appearance.FocusedCell.ForeColor
            Dim args As New CustomDrawNodeCellEventArgs(n, c, e.Graphics, e.CellBounds, a, n.GetDisplayText(c))
            RaiseEvent CustomDrawNodeCell(Me, args)
            If args.Handled Then e.Handled = True : Return
            If Not selected Then e.CellStyle.BackColor = a.BackColor : e.CellStyle.ForeColor = a.ForeColor
            ' The table paints every other column itself from the cell value, so a CellText set in
            ' the drawing event shows only in the first column. DevExpress draws the set text in
            ' any cell.
            If e.ColumnIndex <> XtraGrid.Tables.FirstColumn(mGrid).Index Then Return
            Dim x = e.CellBounds.X + n.Level * Indent + 2, midY = e.CellBounds.Y + e.CellBounds.Height \ 2
            ' Only the state image is drawn, and a node's ImageIndex and SelectImageIndex show
            ' nothing here. DevExpress draws them from its select image list.
            Dim img = StateImage(n.StateImageIndex), tx = x + Indent + If(img Is Nothing, 0, 18)
            XtraGrid.Tables.PaintText(e, args.CellText, Nothing, New Rectangle(tx, e.CellBounds.Y, e.CellBounds.Right - tx, e.CellBounds.Height), TextFormatFlags.Left)
            If n.Nodes.Count > 0 Then
                Dim box As New Rectangle(x, midY - 4, 8, 8)
                e.Graphics.DrawRectangle(Pens.Gray, box)
                e.Graphics.DrawLine(Pens.Black, box.Left + 2, midY, box.Right - 2, midY)
                If Not n.Expanded Then e.Graphics.DrawLine(Pens.Black, box.Left + 4, box.Top + 2, box.Left + 4, box.Bottom - 2)
            End If
            If img IsNot Nothing Then e.Graphics.DrawImage(img, x + Indent, midY - 8, 16, 16)
        End Sub

        Private Function StateImage(i As Integer) As Image
            If i < 0 Then Return Nothing
            Dim ic = TryCast(StateImageList, ImageCollection), il = TryCast(StateImageList, ImageList)
            If ic IsNot Nothing AndAlso i < ic.Images.Count Then Return ic.Images(i)
            If il IsNot Nothing AndAlso i < il.Images.Count Then Return il.Images(i)
            Return Nothing
        End Function

        ' A click on a node's box opens or closes it.
        Friend Sub GridClicked(e As DataGridViewCellMouseEventArgs)
            If e.RowIndex < 0 OrElse e.RowIndex >= Shown.Count OrElse e.ColumnIndex <> XtraGrid.Tables.FirstColumn(mGrid).Index Then Return
            Dim n = Shown(e.RowIndex), x = n.Level * Indent + 2
            If n.Nodes.Count > 0 AndAlso e.X >= x - 2 AndAlso e.X <= x + 10 Then n.Expanded = Not n.Expanded : Refill()
        End Sub

        Friend Sub StartDrag(row As Integer)
            If Not OptionsBehavior.DragNodes OrElse row < 0 OrElse row >= Shown.Count Then Return
            Dim e As New BeforeDragNodeEventArgs(Shown(row))
            RaiseEvent BeforeDragNode(Me, e)
            If Not e.CanDrag Then Return
            If mGrid.DoDragDrop(e.Node, DragDropEffects.Move) = DragDropEffects.None Then RaiseEvent DragCancelNode(Me, EventArgs.Empty)
        End Sub

        ' The node a drag over the table would be dropped on (Nothing for the top level), and
        ' whether it may be.
        Private Function DropTarget(e As DragEventArgs, ByRef target As TreeListNode) As Boolean
            Dim n = TryCast(e.Data.GetData(GetType(TreeListNode)), TreeListNode)
            If n Is Nothing OrElse n.TreeList IsNot Me Then Return False
            Dim p = mGrid.PointToClient(New Point(e.X, e.Y)), row = mGrid.HitTest(p.X, p.Y).RowIndex
            target = If(row >= 0 AndAlso row < Shown.Count, Shown(row), Nothing)
            Dim t = target
            While t IsNot Nothing
                If t Is n Then Return False
                t = t.ParentNode
            End While
            Return True
        End Function

        Friend Sub GridDragOver(e As DragEventArgs)
            Dim target As TreeListNode = Nothing
            e.Effect = If(DropTarget(e, target), DragDropEffects.Move, DragDropEffects.None)
            OnDragOver(e)
        End Sub

        Friend Sub GridDragDrop(e As DragEventArgs)
            Dim target As TreeListNode = Nothing
            OnDragDrop(e)
            If Not DropTarget(e, target) Then Return
            Dim n = DirectCast(e.Data.GetData(GetType(TreeListNode)), TreeListNode)
            Dim owner = If(n.ParentNode Is Nothing, Nodes, n.ParentNode.Nodes)
            owner.Remove(n)
            If target Is Nothing Then Nodes.Add(n) Else target.Nodes.Add(n) : target.Expanded = True
            Refill()
            RaiseEvent AfterDragNode(Me, New NodeEventArgs(n))
        End Sub

        ''' <summary>
        ''' Only clicks and double clicks are passed on, so keys and other mouse events on the table
        ''' never reach handlers on the tree. In DevExpress the tree raises those events itself.
        ''' </summary>
        Friend Sub RelayInput(kind As String, e As EventArgs)
            Select Case kind
                Case "Click" : OnClick(e)
                Case "DoubleClick" : OnDoubleClick(e)
            End Select
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            mGrid.Focus()
        End Sub

        ''' <summary>
        ''' Both bodies are empty in this stub, so designer settings take effect one by one as they
        ''' are made, while DevExpress holds back updates until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Class TreeSurface
            Inherits DataGridView

            Private ReadOnly mTree As TreeList
            Private mDown As Point, mDownRow As Integer = -1

            Friend Sub New(tree As TreeList)
                mTree = tree
                AllowUserToAddRows = False : AllowUserToDeleteRows = False : AllowDrop = True
                SelectionMode = DataGridViewSelectionMode.FullRowSelect : MultiSelect = False
                BackgroundColor = SystemColors.Window : BorderStyle = BorderStyle.None : RowHeadersWidth = 20
            End Sub

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                If mTree.mDirty Then mTree.Refill()
                MyBase.OnPaint(e)
            End Sub
            Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
                MyBase.OnCellPainting(e)
                mTree.PaintCell(e)
            End Sub
            Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
                MyBase.OnCurrentCellChanged(e)
                mTree.GridCellChanged()
            End Sub
            Protected Overrides Sub OnCellValueChanged(e As DataGridViewCellEventArgs)
                MyBase.OnCellValueChanged(e)
                mTree.GridValueChanged(e)
            End Sub
            Protected Overrides Sub OnCellMouseClick(e As DataGridViewCellMouseEventArgs)
                MyBase.OnCellMouseClick(e)
                mTree.GridClicked(e)
            End Sub
            Protected Overrides Sub OnCellMouseDown(e As DataGridViewCellMouseEventArgs)
                MyBase.OnCellMouseDown(e)
                mDownRow = If(e.Button = MouseButtons.Left, e.RowIndex, -1)
                mDown = Control.MousePosition
            End Sub
            Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
                MyBase.OnMouseMove(e)
                If mDownRow >= 0 AndAlso e.Button = MouseButtons.Left AndAlso Not IsCurrentCellInEditMode AndAlso
                   (Math.Abs(Control.MousePosition.X - mDown.X) > SystemInformation.DragSize.Width OrElse Math.Abs(Control.MousePosition.Y - mDown.Y) > SystemInformation.DragSize.Height) Then
                    Dim r = mDownRow
                    mDownRow = -1
                    mTree.StartDrag(r)
                End If
            End Sub
            Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
                MyBase.OnMouseUp(e)
                mDownRow = -1
            End Sub
            Protected Overrides Sub OnDragOver(e As DragEventArgs)
                MyBase.OnDragOver(e)
                mTree.GridDragOver(e)
            End Sub
            Protected Overrides Sub OnDragDrop(e As DragEventArgs)
                MyBase.OnDragDrop(e)
                mTree.GridDragDrop(e)
            End Sub
            Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
                e.ThrowException = False
            End Sub
            Protected Overrides Sub OnClick(e As EventArgs)
                MyBase.OnClick(e) : mTree.RelayInput("Click", e)
            End Sub
            Protected Overrides Sub OnDoubleClick(e As EventArgs)
                MyBase.OnDoubleClick(e) : mTree.RelayInput("DoubleClick", e)
            End Sub
        End Class
    End Class

End Namespace
