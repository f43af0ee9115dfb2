' Stand-in for the DevExpress control library: DevExpress.XtraBars bar manager, toolbars, dock
' controls, pop-up menus and pop-up containers. A visible toolbar is a ToolStrip inside the dock
' control of its side; a pop-up menu is a ContextMenuStrip made when it is shown.
Imports System.Collections.ObjectModel

Namespace DevExpress.XtraBars

    ''' <summary>
    ''' Only None, Top and Bottom exist here, while DevExpress also has Left, Right and Standalone;
    ''' Arrange below puts every docked bar that is not Bottom into the top dock control.
    ''' </summary>
    Public Enum BarDockStyle
        None
        Top
        Bottom
    End Enum

    Public Enum BarCanDockStyle
        All
        Bottom
    End Enum

    Public Class CreateToolbarEventArgs
        Inherits EventArgs
    End Class

    Public Class BarAndDockingController
        Inherits Component
        Implements ISupportInitialize
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public ReadOnly Property PropertiesBar As New BarPropertiesBar
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class BarPropertiesBar
        Public Property AllowLinkLighting As Boolean = True
    End Class

    Public Class DefaultBarAndDockingController
        Inherits Component
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
            Items = New BarItemCollection(Me)
            Bars = New BarCollection(Me)
            DockControls = New BarDockControls(Me)
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Items As BarItemCollection
        Public ReadOnly Property Bars As BarCollection
        Public ReadOnly Property DockControls As BarDockControls
        Public Property Form As Control
        Public Property Images As Object
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property MaxItemId As Integer
        ''' <summary>
        ''' This flag is only stored, so right-clicking a bar area never lists the toolbars here. In
        ''' DevExpress this flag controls whether that toolbars menu appears.
        ''' </summary>
        Public Property AllowShowToolbarsPopup As Boolean = True

        ' Shows the pop-up menu when the control is right-clicked.
        Public Sub SetPopupContextMenu(control As Control, menu As PopupMenu)
            AddHandler control.MouseUp, Sub(s, e)
                                            If e.Button = MouseButtons.Right Then menu.ShowPopup(Me, control.PointToScreen(e.Location))
                                        End Sub
        End Sub

        ' Puts each visible toolbar in the dock control of its side.
        Friend Sub Arrange()
            For Each b In Bars
                Dim dock = DockControls.FirstOrDefault(Function(d) d.Side = If(b.DockStyle = BarDockStyle.Bottom, DockStyle.Bottom, DockStyle.Top))
                b.Strip.Parent = If(b.Visible AndAlso b.DockStyle <> BarDockStyle.None, dock, Nothing)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Arrange()
        End Sub
    End Class

    Public Class BarCollection
        Inherits Collection(Of Bar)
        Private ReadOnly mManager As BarManager
        Friend Sub New(manager As BarManager)
            mManager = manager
        End Sub
        Public Sub AddRange(bars As Bar())
            For Each b In bars
                Add(b)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As Bar)
            MyBase.InsertItem(index, item)
            item.Manager = mManager
            mManager.Arrange()
        End Sub
    End Class

    ' The designer adds the top, bottom, left and right dock controls in that order.
    Public Class BarDockControls
        Inherits Collection(Of BarDockControl)
        Private ReadOnly mManager As BarManager
        Friend Sub New(manager As BarManager)
            mManager = manager
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As BarDockControl)
            MyBase.InsertItem(index, item)
            Dim sides = {DockStyle.Top, DockStyle.Bottom, DockStyle.Left, DockStyle.Right}
            For i = 0 To Math.Min(Count, 4) - 1
                Me(i).Side = sides(i)
            Next
            mManager.Arrange()
        End Sub
    End Class

    ' The strip along one side of a form that holds the toolbars docked there.
    Public Class BarDockControl
        Inherits Control

        Private mSide As DockStyle = DockStyle.Top

        Public Sub New()
            Dock = DockStyle.Top
            Height = 0
        End Sub

        Friend Property Side As DockStyle
            Get
                Return mSide
            End Get
            Set(value As DockStyle)
                mSide = value : Dock = value : PerformLayout()
            End Set
        End Property

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim size = 0
            For Each c As Control In Controls
                If c.Visible Then size += If(mSide = DockStyle.Left OrElse mSide = DockStyle.Right, c.Width, c.Height)
            Next
            If mSide = DockStyle.Left OrElse mSide = DockStyle.Right Then
                If Width <> size Then Width = size
            ElseIf Height <> size Then
                Height = size
            End If
        End Sub
    End Class

    Public Class BarOptions
        Public Property UseWholeRow As Boolean
        Public Property MultiLine As Boolean
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawDragBorder As Boolean = True
    End Class

    Public Class Bar
        Inherits Component

        Private mVisible As Boolean = True, mDock As BarDockStyle = BarDockStyle.Top
        Friend Manager As BarManager
        Friend ReadOnly Strip As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = Windows.Forms.DockStyle.Top}

        Public Sub New()
            ItemLinks = New BarItemLinkCollection(Sub() If Strip.IsHandleCreated Then Draw())
            LinksPersistInfo = New LinksInfo(ItemLinks)
            AddHandler Strip.HandleCreated, Sub() Draw()
        End Sub

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
        Public ReadOnly Property LinksPersistInfo As LinksInfo
        Public ReadOnly Property OptionsBar As New BarOptions
        Public Property BarName As String = ""
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        ''' <summary>
        ''' This is only stored and never read here. DevExpress uses it to limit the places where
        ''' the user may dock the bar.
        ''' </summary>
        Public Property CanDockStyle As BarCanDockStyle

        Public Property Text As String
            Get
                Return Strip.Text
            End Get
            Set(value As String)
                Strip.Text = value
            End Set
        End Property

        Public Property DockStyle As BarDockStyle
            Get
                Return mDock
            End Get
            Set(value As BarDockStyle)
                mDock = value : If Manager IsNot Nothing Then Manager.Arrange()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value : If Manager IsNot Nothing Then Manager.Arrange()
            End Set
        End Property

        Private Sub Draw()
            BarItemLinkCollection.ClearStrip(Strip.Items)
            ItemLinks.FillStrip(Strip.Items, False)
        End Sub
    End Class

    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize

        Private mMenu As ContextMenuStrip

        Public Sub New()
            ItemLinks = New BarItemLinkCollection(Nothing)
            LinksPersistInfo = New LinksInfo(ItemLinks)
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
        Public ReadOnly Property LinksPersistInfo As LinksInfo
        Public Property Name As String = ""
        Public Property Manager As BarManager
        Public Event BeforePopup(sender As Object, e As CancelEventArgs)

        Public Sub ShowPopup(manager As BarManager, p As Point)
            If manager IsNot Nothing Then Me.Manager = manager
            ShowPopup(p)
        End Sub

        ' Shows the menu at a point of the screen.
        Public Sub ShowPopup(p As Point)
            Dim e As New CancelEventArgs
            RaiseEvent BeforePopup(Me, e)
            If e.Cancel Then Return
            If mMenu IsNot Nothing Then mMenu.Dispose()
            mMenu = New ContextMenuStrip
            ItemLinks.FillStrip(mMenu.Items, True)
            mMenu.Show(p)
        End Sub

        Public Sub ClearLinks()
            ItemLinks.Clear()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso mMenu IsNot Nothing Then mMenu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ' A panel shown as a drop-down under a bar button.
    Public Class PopupControlContainer
        Inherits XtraEditors.PanelControl

        Private mHost As ToolStripDropDown

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Friend Sub ShowPopup(p As Point)
            HidePopup()
            Visible = True
            mHost = New ToolStripDropDown With {.Padding = Padding.Empty}
            mHost.Items.Add(New ToolStripControlHost(Me) With {.AutoSize = False, .Size = Size, .Margin = Padding.Empty})
            mHost.Show(p)
        End Sub

        Public Sub HidePopup()
            If mHost Is Nothing Then Return
            mHost.Close()
            mHost = Nothing
        End Sub
    End Class

End Namespace
