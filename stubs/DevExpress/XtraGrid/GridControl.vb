' Stand-in for the DevExpress control library: DevExpress.XtraGrid.GridControl. The control shows
' its main view in a DataGridView (and the detail rows a master row opens in one more below it);
' the view keeps the rows and raises the events.
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    Public Class ViewOperationEventArgs
        Inherits EventArgs
        Public Sub New(view As BaseView)
            Me.View = view
        End Sub
        Public ReadOnly Property View As BaseView
    End Class
    Public Delegate Sub ViewOperationEventHandler(sender As Object, e As ViewOperationEventArgs)

    Public Class GridLevelNode
        Public Property RelationName As String = ""
    End Class

    Public Class GridLevelTree
        Public ReadOnly Property Nodes As New List(Of GridLevelNode)
    End Class

    Public Class GridControlNavigator
        Public Property Name As String = ""
    End Class

    Public Class ViewCollection
        Inherits List(Of BaseView)
    End Class

    Public Class GridControl
        Inherits Panel
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Private ReadOnly mMain As GridSurface
        Private mView As BaseView, mSource As Object

        Public Sub New()
            mMain = New GridSurface(Me) With {.Dock = DockStyle.Fill}
            Controls.Add(mMain)
        End Sub

        Public ReadOnly Property ViewCollection As New ViewCollection
        Public ReadOnly Property LevelTree As New GridLevelTree
        Public ReadOnly Property EmbeddedNavigator As New GridControlNavigator
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)

        Public Event ViewRegistered As ViewOperationEventHandler

        Public Property MainView As BaseView
            Get
                If mView Is Nothing Then MainView = New GridView
                Return mView
            End Get
            Set(value As BaseView)
                mView = value
                If value Is Nothing Then Return
                value.mGrid = Me
                Dim cv = TryCast(value, ColumnView)
                If cv Is Nothing Then Return
                CloseDetails(mMain)
                cv.Attach(mMain) : cv.SetSource(mSource)
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return mSource
            End Get
            Set(value As Object)
                mSource = value
                Dim cv = TryCast(MainView, ColumnView)
                If cv IsNot Nothing Then cv.SetSource(value)
            End Set
        End Property

        Public Sub RefreshDataSource()
            Dim cv = TryCast(MainView, ColumnView)
            If cv IsNot Nothing Then cv.RefreshData()
        End Sub

        ' Shows a master row's detail rows in a table below the master's.
        Friend Sub ShowDetail(master As ColumnView, detail As ColumnView)
            CloseDetails(master.Surface)
            ' The detail rows open in a separate table docked under the control, and the
            ' CloseDetails call first removes any tables already below the master's, so only one
            ' chain of details is open at a time; DevExpress instead draws a detail view inside
            ' the master grid, just under its expanded row, and lets several master rows stay
            ' expanded at once.
            Dim s As New GridSurface(Me) With {.Dock = DockStyle.Bottom, .Height = Math.Max(80, Height \ 3), .ContextMenuStrip = ContextMenuStrip, .TabStop = TabStop}
            Controls.Add(s)
            detail.Attach(s)
        End Sub

        ' Removes the detail tables below the given one.
        Friend Sub CloseDetails(master As GridSurface)
            Dim i = Controls.IndexOf(master)
            If i < 0 Then Return
            For j = Controls.Count - 1 To i + 1 Step -1
                Dim s = TryCast(Controls(j), GridSurface)
                If s Is Nothing Then Continue For
                Controls.RemoveAt(j)
                If s.View IsNot Nothing Then s.View.Surface = Nothing
                s.Dispose()
            Next
        End Sub

        Friend Sub RaiseViewRegistered(view As BaseView)
            RaiseEvent ViewRegistered(Me, New ViewOperationEventArgs(view))
        End Sub

        ' Passes on to the control what the user did on one of its tables.
        Friend Sub Relay(kind As String, s As GridSurface, e As EventArgs)
            Dim m = TryCast(e, MouseEventArgs)
            If m IsNot Nothing Then m = New MouseEventArgs(m.Button, m.Clicks, m.X + s.Left, m.Y + s.Top, m.Delta)
            Select Case kind
                Case "Click" : OnClick(e)
                Case "DoubleClick" : OnDoubleClick(e)
                Case "MouseHover" : OnMouseHover(e)
                Case "KeyDown" : OnKeyDown(CType(e, KeyEventArgs))
                Case "KeyPress" : OnKeyPress(CType(e, KeyPressEventArgs))
                Case "MouseClick" : OnMouseClick(m)
                Case "MouseDown" : OnMouseDown(m)
                Case "MouseMove" : OnMouseMove(m)
                Case "MouseUp" : OnMouseUp(m)
            End Select
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            mMain.Focus()
        End Sub

        Protected Overrides Sub OnContextMenuStripChanged(e As EventArgs)
            MyBase.OnContextMenuStripChanged(e)
            For Each s In Controls.OfType(Of GridSurface)()
                s.ContextMenuStrip = ContextMenuStrip
            Next
        End Sub

        Protected Overrides Sub OnTabStopChanged(e As EventArgs)
            MyBase.OnTabStopChanged(e)
            For Each s In Controls.OfType(Of GridSurface)()
                s.TabStop = TabStop
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Friend Module Tables
        ' The leftmost column that shows.
        Function FirstColumn(g As DataGridView) As DataGridViewColumn
            Return g.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).FirstOrDefault
        End Function

        ' Paints a cell's background and border and its text in the cell's colours.
        Sub PaintText(e As DataGridViewCellPaintingEventArgs, text As String, font As Font, bounds As Rectangle, flags As TextFormatFlags)
            Dim selected = (e.State And DataGridViewElementStates.Selected) <> 0
            Using b As New SolidBrush(If(selected, e.CellStyle.SelectionBackColor, e.CellStyle.BackColor))
                e.Graphics.FillRectangle(b, e.CellBounds)
            End Using
            e.Paint(e.ClipBounds, DataGridViewPaintParts.Border)
            TextRenderer.DrawText(e.Graphics, text, If(font, e.CellStyle.Font), bounds, If(selected, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor), flags Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            e.Handled = True
        End Sub
    End Module

    ' The table a view is shown in; it hands the view what the user does.
    Friend Class GridSurface
        Inherits DataGridView

        Friend View As ColumnView
        Private ReadOnly mOwner As GridControl

        Friend Sub New(owner As GridControl)
            mOwner = owner
            AutoGenerateColumns = False : AllowUserToAddRows = False : AllowUserToDeleteRows = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect : MultiSelect = False
            BackgroundColor = SystemColors.Window : BorderStyle = BorderStyle.None
            RowHeadersWidth = 24 : RowTemplate.Height = 20
        End Sub

        Private Sub Relay(kind As String, e As EventArgs)
            If View IsNot Nothing Then View.RaiseInput(kind, e)
            mOwner.Relay(kind, Me, e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If View IsNot Nothing Then View.SyncOptions()
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If View IsNot Nothing Then View.FormatCell(e)
        End Sub

        Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If View IsNot Nothing AndAlso Not e.Handled Then View.PaintCell(e)
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If View IsNot Nothing Then View.CheckFocus()
        End Sub

        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            If View IsNot Nothing Then View.BeginEditCell(e)
            MyBase.OnCellBeginEdit(e)
        End Sub

        Protected Overrides Sub OnCellValueChanged(e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If View IsNot Nothing Then View.CellChanged(e)
        End Sub

        Protected Overrides Sub OnCurrentCellDirtyStateChanged(e As EventArgs)
            MyBase.OnCurrentCellDirtyStateChanged(e)
            If View IsNot Nothing Then View.DirtyChanged()
        End Sub

        ' Mono's tick box cell takes a click or the space bar into its edited value and tells the
        ' table nothing (it never turns dirty): the tick is passed on here.
        Protected Overrides Sub OnCellContentClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellContentClick(e)
            If View IsNot Nothing Then View.DirtyChanged()
        End Sub

        Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
            MyBase.OnKeyUp(e)
            If View IsNot Nothing AndAlso e.KeyCode = Keys.Space Then View.DirtyChanged()
        End Sub

        Protected Overrides Sub OnEditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            If View IsNot Nothing Then View.EditorShown(e)
        End Sub

        ' A value the column can't hold is refused quietly.
        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
            ' The stub drops a value the column can't hold without any message and doesn't call
            ' the base handler. DevExpress's grid, by default, tells the user the value is invalid
            ' and keeps the editor open so it can be corrected.
            e.ThrowException = False
        End Sub

        Protected Overrides Sub OnSelectionChanged(e As EventArgs)
            MyBase.OnSelectionChanged(e)
            If View IsNot Nothing Then View.SelChanged()
        End Sub

        Protected Overrides Sub OnRowValidating(e As DataGridViewCellCancelEventArgs)
            MyBase.OnRowValidating(e)
            If View IsNot Nothing Then View.LeavingRow(e)
        End Sub

        Protected Overrides Sub OnColumnWidthChanged(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnWidthChanged(e)
            If View IsNot Nothing Then View.WidthChanged(e)
        End Sub

        Protected Overrides Sub OnColumnDisplayIndexChanged(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnDisplayIndexChanged(e)
            If View IsNot Nothing Then View.ColumnMoved()
        End Sub

        Protected Overrides Sub OnCellMouseDown(e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseDown(e)
            If View IsNot Nothing AndAlso e.RowIndex = -1 Then View.HeaderPressed(e.ColumnIndex)
        End Sub

        Protected Overrides Sub OnScroll(e As ScrollEventArgs)
            MyBase.OnScroll(e)
            If View IsNot Nothing AndAlso e.ScrollOrientation = ScrollOrientation.VerticalScroll Then View.Scrolled()
        End Sub

        Protected Overrides Sub OnSorted(e As EventArgs)
            MyBase.OnSorted(e)
            If View IsNot Nothing Then View.Sorted()
        End Sub

        Protected Overrides Sub OnCellDoubleClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            If View IsNot Nothing Then View.CellDoubleClicked(e)
        End Sub

        Protected Overrides Sub OnRowHeaderMouseClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnRowHeaderMouseClick(e)
            If View IsNot Nothing Then View.HeaderClicked(e.RowIndex)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e) : Relay("Click", e)
        End Sub
        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e) : Relay("DoubleClick", e)
        End Sub
        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e) : Relay("GotFocus", e)
        End Sub
        Protected Overrides Sub OnMouseHover(e As EventArgs)
            MyBase.OnMouseHover(e) : Relay("MouseHover", e)
        End Sub
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e) : Relay("KeyDown", e)
        End Sub
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e) : Relay("KeyPress", e)
        End Sub
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e) : Relay("MouseClick", e)
        End Sub
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e) : Relay("MouseDown", e)
        End Sub
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e) : Relay("MouseMove", e)
        End Sub
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e) : Relay("MouseUp", e)
        End Sub
    End Class

End Namespace
