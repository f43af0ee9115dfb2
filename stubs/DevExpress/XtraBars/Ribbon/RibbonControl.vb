' Stand-in for the DevExpress control library: DevExpress.XtraBars.Ribbon. The ribbon is a panel at
' the top of its form: a strip with the application-menu button, one button per page and the
' application caption, and under it a strip with the items of the selected page's groups.
Imports System.Collections.ObjectModel

Namespace DevExpress.XtraBars.Ribbon

    ''' <summary>
    ''' DevExpress also defines SmallWithoutText and All; those values are absent in this stub.
    ''' </summary>
    <Flags>
    Public Enum RibbonItemStyles
        [Default] = 0
        Large = 1
        SmallWithText = 2
    End Enum

    ''' <summary>
    ''' DevExpress also has a Below location, which is absent here. This stub draws no quick access
    ''' toolbar whatever value ToolbarLocation holds.
    ''' </summary>
    Public Enum RibbonQuickAccessToolbarLocation
        [Default]
        Above
        Hidden
    End Enum

    ''' <summary>
    ''' DevExpress also has ShowOnMultiplePages, which is absent here. Default and Show behave the
    ''' same in this stub: headers are hidden only for Hide.
    ''' </summary>
    Public Enum ShowPageHeadersMode
        [Default]
        Show
        Hide
    End Enum

    Public Class RibbonPageChangingEventArgs
        Inherits CancelEventArgs
        Public Sub New(page As RibbonPage)
            Me.Page = page
        End Sub
        Public ReadOnly Property Page As RibbonPage
    End Class

    Public Class RibbonPageGroupEventArgs
        Inherits EventArgs
    End Class

    Public Class RibbonQuickAccessToolbar
        Public Property ShowCustomizeItem As Boolean = True
    End Class

    ' The strip that shows the selected page (large glyphs are shown only here).
    Friend Class RibbonBody
        Inherits ToolStrip
        Public Sub New()
            MyBase.New(New ToolStripItem() {})
            GripStyle = ToolStripGripStyle.Hidden
            ImageScalingSize = New Size(32, 32)
            Dock = DockStyle.Top
        End Sub
    End Class

    Public Class RibbonControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly mTop As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
        Private ReadOnly mBody As New RibbonBody
        Private ReadOnly mCaption As New ToolStripLabel With {.Alignment = ToolStripItemAlignment.Right}
        Private mSelected As RibbonPage, mMinimized As Boolean, mHeaders As ShowPageHeadersMode
        Private mMenu As PopupMenu, mIcon As Bitmap, mPosted As Boolean, mTopShown As Boolean = True, mBodyShown As Boolean, mAppCaption As String = ""

        Public Event ItemClick(sender As Object, e As ItemClickEventArgs)
        Public Event SelectedPageChanged As EventHandler
        Public Event SelectedPageChanging(sender As Object, e As RibbonPageChangingEventArgs)

        Public Sub New()
            Items = New BarItemCollection(Me)
            Pages = New RibbonPageCollection(Me)
            Dock = DockStyle.Top
            Controls.Add(mBody)
            Controls.Add(mTop)
            AddHandler mTop.SizeChanged, Sub() PerformLayout()
            AddHandler mBody.SizeChanged, Sub() PerformLayout()
            AddHandler mTop.Click, Sub() OnClick(EventArgs.Empty)
            AddHandler mBody.Click, Sub() OnClick(EventArgs.Empty)
        End Sub

        Public ReadOnly Property Items As BarItemCollection
        Public ReadOnly Property Pages As RibbonPageCollection
        Public ReadOnly Property Categories As New List(Of BarManagerCategory)
        Public ReadOnly Property RepositoryItems As New List(Of XtraEditors.Repository.RepositoryItem)
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar
        Public Property ApplicationButtonKeyTip As String = ""
        Public Property Controller As BarAndDockingController
        Public Property Images As Object
        Public Property LargeImages As Object
        Public Property ItemsVertAlign As Utils.VertAlignment
        Public Property MaxItemId As Integer
        Public Property ShowToolbarCustomizeItem As Boolean = True
        Public Property StatusBar As RibbonStatusBar
        Public Property ToolbarLocation As RibbonQuickAccessToolbarLocation

        ' The application menu, opened by the first button of the top strip.
        Public Property ApplicationButtonDropDownControl As Object
            Get
                Return mMenu
            End Get
            Set(value As Object)
                ' A value that is not a PopupMenu, such as a PopupControlContainer, is stored as
                ' Nothing. The getter then returns Nothing and no menu button is drawn. DevExpress
                ' accepts such a container as the application drop-down and returns the object
                ' that was set.
                mMenu = TryCast(value, PopupMenu) : Draw()
            End Set
        End Property

        Public Property ApplicationCaption As String
            Get
                Return mAppCaption
            End Get
            Set(value As String)
                mAppCaption = value
                mCaption.Text = If(value, "").Replace("&", "&&") : Draw()
            End Set
        End Property

        Public Property ApplicationIcon As Bitmap
            Get
                Return mIcon
            End Get
            Set(value As Bitmap)
                mIcon = value : Draw()
            End Set
        End Property

        Public Property Minimized As Boolean
            Get
                Return mMinimized
            End Get
            Set(value As Boolean)
                ' When minimized, this stub hides the page strip entirely. Clicking a page header
                ' then only selects the page, whereas DevExpress pops the page's groups up over
                ' the form.
                mMinimized = value : Draw()
            End Set
        End Property

        Public Property ShowPageHeadersMode As ShowPageHeadersMode
            Get
                Return mHeaders
            End Get
            Set(value As ShowPageHeadersMode)
                mHeaders = value : Draw()
            End Set
        End Property

        Public Property SelectedPage As RibbonPage
            Get
                Return mSelected
            End Get
            Set(value As RibbonPage)
                If value Is mSelected Then Return
                Dim e As New RibbonPageChangingEventArgs(value)
                RaiseEvent SelectedPageChanging(Me, e)
                If e.Cancel Then Return
                mSelected = value
                Draw()
                RaiseEvent SelectedPageChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Friend Sub OnItemClick(e As ItemClickEventArgs)
            RaiseEvent ItemClick(Me, e)
        End Sub

        Friend Sub PageAdded(page As RibbonPage)
            If mSelected Is Nothing Then mSelected = page
            Draw()
        End Sub

        ' Asks for both strips to be built again once the current event is over (a click on an item
        ' may change what the ribbon shows).
        Friend Sub Draw()
            If Not IsHandleCreated OrElse mPosted Then Return
            mPosted = True
            BeginInvoke(New MethodInvoker(AddressOf DrawNow))
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            DrawNow()
        End Sub

        ' Builds both strips again from the pages, groups and links.
        Private Sub DrawNow()
            mPosted = False
            If IsDisposed Then Return
            BarItemLinkCollection.ClearStrip(mTop.Items)
            If mMenu IsNot Nothing Then
                Dim b As New ToolStripButton("Menu", mIcon)
                AddHandler b.Click, Sub() mMenu.ShowPopup(mTop.PointToScreen(New Point(b.Bounds.Left, b.Bounds.Bottom)))
                mTop.Items.Add(b)
            End If
            Dim shown = If(mSelected IsNot Nothing AndAlso mSelected.Visible, mSelected, Pages.FirstOrDefault(Function(p) p.Visible))
            If mHeaders <> ShowPageHeadersMode.Hide Then
                For Each p In Pages.Where(Function(x) x.Visible)
                    Dim page = p
                    Dim b As New ToolStripButton(p.Text.Replace("&", "&&"), p.Image) With {.Checked = p Is shown}
                    AddHandler b.Click, Sub() SelectedPage = page
                    mTop.Items.Add(b)
                Next
            End If
            mTop.Items.Add(mCaption)
            BarItemLinkCollection.ClearStrip(mBody.Items)
            If shown IsNot Nothing Then
                For Each g In shown.Groups.Where(Function(x) x.Visible)
                    If mBody.Items.Count > 0 Then mBody.Items.Add(New ToolStripSeparator)
                    g.ItemLinks.FillStrip(mBody.Items, False)
                    If g.ShowCaptionButton Then
                        Dim group = g
                        Dim c As New ToolStripButton("...") With {.ToolTipText = g.Text}
                        AddHandler c.Click, Sub() group.OnCaptionButtonClick()
                        mBody.Items.Add(c)
                    End If
                Next
            End If
            mTopShown = mMenu IsNot Nothing OrElse mHeaders <> ShowPageHeadersMode.Hide OrElse mAppCaption <> ""
            mBodyShown = Not mMinimized AndAlso shown IsNot Nothing
            mTop.Visible = mTopShown
            mBody.Visible = mBodyShown
            PerformLayout()
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim h = If(mTopShown, mTop.Height, 0) + If(mBodyShown, mBody.Height, 0)
            If Height <> h Then Height = h
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RibbonPageCollection
        Inherits Collection(Of RibbonPage)
        Private ReadOnly mRibbon As RibbonControl
        Friend Sub New(ribbon As RibbonControl)
            mRibbon = ribbon
        End Sub
        Public Sub AddRange(pages As RibbonPage())
            For Each p In pages
                Add(p)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As RibbonPage)
            MyBase.InsertItem(index, item)
            item.Ribbon = mRibbon
            mRibbon.PageAdded(item)
        End Sub
    End Class

    Public Class RibbonPage
        Inherits Component

        Private mText As String = "", mVisible As Boolean = True, mImage As Image
        Friend Ribbon As RibbonControl

        Public Sub New()
            Groups = New RibbonPageGroupCollection(Me)
        End Sub

        Public ReadOnly Property Groups As RibbonPageGroupCollection
        Public Property Name As String = ""
        Public Property KeyTip As String = ""

        Public ReadOnly Property PageIndex As Integer
            Get
                Return If(Ribbon Is Nothing, -1, Ribbon.Pages.IndexOf(Me))
            End Get
        End Property

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = value : Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value : Changed()
            End Set
        End Property
        Public Property Image As Image
            Get
                Return mImage
            End Get
            Set(value As Image)
                mImage = value : Changed()
            End Set
        End Property

        Friend Sub Changed()
            If Ribbon IsNot Nothing Then Ribbon.Draw()
        End Sub
    End Class

    Public Class RibbonPageGroupCollection
        Inherits Collection(Of RibbonPageGroup)
        Private ReadOnly mPage As RibbonPage
        Friend Sub New(page As RibbonPage)
            mPage = page
        End Sub
        Public Sub AddRange(groups As RibbonPageGroup())
            For Each g In groups
                Add(g)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As RibbonPageGroup)
            MyBase.InsertItem(index, item)
            item.Page = mPage
            mPage.Changed()
        End Sub
    End Class

    Public Class RibbonPageGroup
        Inherits Component

        Private mText As String = "", mVisible As Boolean = True, mCaptionButton As Boolean = True
        Friend Page As RibbonPage

        Public Event CaptionButtonClick(sender As Object, e As RibbonPageGroupEventArgs)

        Public Sub New()
            ItemLinks = New BarItemLinkCollection(AddressOf Changed)
        End Sub

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
        Public Property Name As String = ""
        Public Property KeyTip As String = ""
        Public Property AllowMinimize As Boolean = True
        Public Property AllowTextClipping As Boolean = True

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = value : Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value : Changed()
            End Set
        End Property
        Public Property ShowCaptionButton As Boolean
            Get
                Return mCaptionButton
            End Get
            Set(value As Boolean)
                mCaptionButton = value : Changed()
            End Set
        End Property

        Friend Sub OnCaptionButtonClick()
            RaiseEvent CaptionButtonClick(Me, New RibbonPageGroupEventArgs)
        End Sub

        Private Sub Changed()
            If Page IsNot Nothing Then Page.Changed()
        End Sub
    End Class

    ' The status bar at the bottom of a ribbon form.
    Public Class RibbonStatusBar
        Inherits ToolStrip

        Public Sub New()
            MyBase.New(New ToolStripItem() {})
            GripStyle = ToolStripGripStyle.Hidden
            Dock = DockStyle.Bottom
            ItemLinks = New BarItemLinkCollection(Sub() If IsHandleCreated Then DrawLinks())
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            DrawLinks()
        End Sub

        Private Sub DrawLinks()
            BarItemLinkCollection.ClearStrip(Items)
            ItemLinks.FillStrip(Items, False)
        End Sub

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
        Public Property Ribbon As RibbonControl
    End Class

    Public Class MenuAppearance
        Public ReadOnly Property Menu As New Utils.AppearanceObject
        Public ReadOnly Property MenuBar As New Utils.AppearanceObject
        Public ReadOnly Property SideStrip As New Utils.AppearanceObject
        Public ReadOnly Property SideStripNonRecent As New Utils.AppearanceObject
    End Class

    ' The menu of the ribbon's application button.
    Public Class ApplicationMenu
        Inherits PopupMenu

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public ReadOnly Property MenuAppearance As New MenuAppearance
        Public Property Ribbon As RibbonControl
        Public Property BottomPaneControlContainer As Object
        Public Property RightPaneControlContainer As Object
    End Class

    Public Class RibbonForm
        Inherits XtraEditors.XtraForm

        Public Property Ribbon As RibbonControl
        Public Property StatusBar As RibbonStatusBar
    End Class

End Namespace
