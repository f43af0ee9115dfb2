' Stand-in for the DevExpress control library: DevExpress.XtraNavBar. The navigation bar is a
' scrolling panel with a header button for each visible group and, under an open group, a link
' label for each visible link (or the group's control container). In the navigation-pane view
' only the active group is open; in the explorer view each group opens and closes on its own.
Imports System.Collections.ObjectModel
Imports DevExpress.XtraNavBar.ViewInfo

Namespace DevExpress.XtraNavBar

    Public Enum NavBarGroupStyle
        [Default]
        SmallIconsText
        ControlContainer
    End Enum

    Public Enum NavPaneState
        Expanded
        Collapsed
    End Enum

    Public Class NavBarLinkEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' The link argument is ignored in this stub, and the event arguments expose no Link
        ''' property, unlike DevExpress, whose NavBarLinkEventArgs carries the clicked link.
        ''' </summary>
        Public Sub New(link As NavBarItemLink)
        End Sub
    End Class

    Public Class NavBarGroupEventArgs
        Inherits EventArgs
        Public Sub New(group As NavBarGroup)
            Me.Group = group
        End Sub
        Public ReadOnly Property Group As NavBarGroup
    End Class

    Public Class OptionsNavPane
        ''' <summary>
        ''' ExpandedWidth and NavPaneState are stored but have no effect in this stub, unlike
        ''' DevExpress, where a collapsed navigation pane shrinks to a narrow strip.
        ''' </summary>
        Public Property ExpandedWidth As Integer
        Public Property NavPaneState As NavPaneState
    End Class

    Public Class NavBarControl
        Inherits Panel
        Implements ISupportInitialize

        Private mActive As NavBarGroup, mView As Object, mLaying As Boolean, mPaintStyle As String = ""
        Private ReadOnly mHeaders As New Dictionary(Of NavBarGroup, Button)
        Private ReadOnly mLabels As New Dictionary(Of NavBarItemLink, LinkLabel)
        Private ReadOnly mTip As New ToolTip

        Public Event ActiveGroupChanged(sender As Object, e As NavBarGroupEventArgs)
        Public Event GroupExpanded(sender As Object, e As NavBarGroupEventArgs)
        Public Event GroupCollapsed(sender As Object, e As NavBarGroupEventArgs)
        ''' <summary>
        ''' This stub never raises NavPaneStateChanged, because nothing in it changes the pane
        ''' state.
        ''' </summary>
        Public Event NavPaneStateChanged As EventHandler

        Public Sub New()
            Groups = New NavBarGroupCollection(Me)
            AutoScroll = True
        End Sub

        Public ReadOnly Property Groups As NavBarGroupCollection
        Public ReadOnly Property Items As New NavBarItemCollection
        Public ReadOnly Property OptionsNavPane As New OptionsNavPane
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        ''' <summary>
        ''' This stub stores ContentButtonHint but never shows it.
        ''' </summary>
        Public Property ContentButtonHint As String
        Public Property LargeImages As Object
        Public Property SmallImages As Object

        ' The painting style; the navigation-pane style keeps only the active group open.
        Public Property View As Object
            Get
                Return mView
            End Get
            Set(value As Object)
                mView = value : Changed()
            End Set
        End Property

        ' A "SkinNav:" name gives the navigation-pane style, any other the explorer style.
        Public Property PaintStyleName As String
            Get
                Return mPaintStyle
            End Get
            Set(value As String)
                mPaintStyle = value
                View = If(value IsNot Nothing AndAlso value.StartsWith("SkinNav:"), New StandardSkinNavigationPaneViewInfoRegistrator(value.Substring(8)), CObj(New SkinExplorerBarViewInfoRegistrator))
            End Set
        End Property

        Public Property ActiveGroup As NavBarGroup
            Get
                Return mActive
            End Get
            Set(value As NavBarGroup)
                If value Is mActive Then Return
                mActive = value
                Changed()
                If value IsNot Nothing Then RaiseEvent ActiveGroupChanged(Me, New NavBarGroupEventArgs(value))
            End Set
        End Property

        Private ReadOnly Property PaneMode As Boolean
            Get
                Return TypeOf mView Is StandardSkinNavigationPaneViewInfoRegistrator
            End Get
        End Property

        Friend Sub Changed()
            PerformLayout()
            Invalidate()
        End Sub

        Friend Sub OnExpandedChanged(group As NavBarGroup)
            If group.Expanded Then
                RaiseEvent GroupExpanded(Me, New NavBarGroupEventArgs(group))
            Else
                RaiseEvent GroupCollapsed(Me, New NavBarGroupEventArgs(group))
            End If
            Changed()
        End Sub

        Private Sub OnHeaderClick(group As NavBarGroup)
            If PaneMode Then ActiveGroup = group Else group.Expanded = Not group.Expanded
        End Sub

        ' A click on a link makes its group the active one and raises the item's LinkClicked.
        Friend Sub OnLinkClicked(link As NavBarItemLink)
            If PaneMode AndAlso link.Group IsNot Nothing Then ActiveGroup = link.Group
            link.Item.OnLinkClicked(link)
        End Sub

        Private Function Header(group As NavBarGroup) As Button
            Dim b As Button = Nothing
            If Not mHeaders.TryGetValue(group, b) Then
                b = New Button With {.UseMnemonic = False, .FlatStyle = FlatStyle.Flat, .TextAlign = ContentAlignment.MiddleLeft, .ImageAlign = ContentAlignment.MiddleLeft, .TextImageRelation = TextImageRelation.ImageBeforeText}
                AddHandler b.Click, Sub() OnHeaderClick(group)
                mHeaders(group) = b
                Controls.Add(b)
            End If
            Return b
        End Function

        Private Function LinkLabelOf(link As NavBarItemLink) As LinkLabel
            Dim l As LinkLabel = Nothing
            If Not mLabels.TryGetValue(link, l) Then
                l = New LinkLabel With {.UseMnemonic = False, .LinkBehavior = LinkBehavior.HoverUnderline, .TextAlign = ContentAlignment.MiddleLeft}
                AddHandler l.LinkClicked, Sub() OnLinkClicked(link)
                mLabels(link) = l
                Controls.Add(l)
            End If
            Return l
        End Function

        ' Places the headers, links and containers of the groups one under another.
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If mLaying Then Return
            mLaying = True
            Try
                Dim y = AutoScrollPosition.Y, w = ClientSize.Width
                Dim open = If(mActive IsNot Nothing AndAlso mActive.Visible AndAlso Groups.Contains(mActive), mActive, Groups.FirstOrDefault(Function(g) g.Visible))
                Dim shown As New HashSet(Of Control)
                For Each g In Groups
                    If Not g.Visible Then Continue For
                    Dim h = Header(g)
                    h.Text = g.Caption : h.Image = g.SmallImage
                    If g.Appearance.Options.UseFont Then h.Font = g.Appearance.Font
                    h.SetBounds(0, y, w, 26) : y += 26
                    shown.Add(h)
                    If Not If(PaneMode, g Is open, g.Expanded) Then Continue For
                    If g.GroupStyle = NavBarGroupStyle.ControlContainer AndAlso g.ControlContainer IsNot Nothing Then
                        g.ControlContainer.SetBounds(0, y, w, g.GroupClientHeight) : y += g.GroupClientHeight
                        shown.Add(g.ControlContainer)
                        Continue For
                    End If
                    For Each l In g.ItemLinks
                        If Not (l.Visible AndAlso l.Item.Visible) Then Continue For
                        Dim lab = LinkLabelOf(l)
                        lab.Text = l.Caption
                        If l.Item.Appearance.Options.UseFont Then lab.Font = l.Item.Appearance.Font
                        mTip.SetToolTip(lab, l.Item.Hint)
                        lab.SetBounds(12, y, Math.Max(w - 12, 0), 22) : y += 22
                        shown.Add(lab)
                    Next
                Next
                For Each c In mHeaders.Values.Cast(Of Control).Concat(mLabels.Values).Concat(Groups.Where(Function(g) g.ControlContainer IsNot Nothing).Select(Function(g) CType(g.ControlContainer, Control)))
                    c.Visible = shown.Contains(c)
                Next
                AutoScrollMinSize = New Size(0, y - AutoScrollPosition.Y)
            Finally
                mLaying = False
            End Try
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then mTip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class NavBarGroupCollection
        Inherits Collection(Of NavBarGroup)
        Private ReadOnly mBar As NavBarControl
        Friend Sub New(bar As NavBarControl)
            mBar = bar
        End Sub
        Public Sub AddRange(groups As NavBarGroup())
            For Each g In groups
                Add(g)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As NavBarGroup)
            MyBase.InsertItem(index, item)
            item.NavBar = mBar
            item.Changed()
        End Sub
    End Class

    Public Class NavBarItemCollection
        Inherits Collection(Of NavBarItem)
        Public Sub AddRange(items As NavBarItem())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    Public Class NavBarGroup
        Inherits Component

        Private mCaption As String = "", mVisible As Boolean = True, mExpanded As Boolean
        Private mContainer As NavBarGroupControlContainer, mStyle As NavBarGroupStyle, mClientHeight As Integer = 100
        Private mImage As Image
        Friend NavBar As NavBarControl

        Public Sub New()
            ItemLinks = New NavBarItemLinkCollection(Me)
        End Sub

        Public ReadOnly Property ItemLinks As NavBarItemLinkCollection
        Public ReadOnly Property Appearance As New Utils.AppearanceObject
        Public Property Name As String = ""
        ''' <summary>
        ''' TopVisibleLinkIndex is stored but ignored in this stub, which always lists a group's
        ''' links from the first, unlike DevExpress, where it scrolls the group's links.
        ''' </summary>
        Public Property TopVisibleLinkIndex As Integer
        ''' <summary>
        ''' SmallImageIndex and LargeImageIndex are ignored in this stub, whose headers show only
        ''' SmallImage, unlike DevExpress, which takes the image at that index from the bar's
        ''' SmallImages or LargeImages.
        ''' </summary>
        Public Property SmallImageIndex As Integer = -1
        Public Property LargeImageIndex As Integer = -1

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = value : Changed()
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
        Public Property SmallImage As Image
            Get
                Return mImage
            End Get
            Set(value As Image)
                mImage = value : Changed()
            End Set
        End Property
        Public Property GroupStyle As NavBarGroupStyle
            Get
                Return mStyle
            End Get
            Set(value As NavBarGroupStyle)
                mStyle = value : Changed()
            End Set
        End Property
        Public Property GroupClientHeight As Integer
            Get
                Return mClientHeight
            End Get
            Set(value As Integer)
                mClientHeight = value : Changed()
            End Set
        End Property
        Public Property ControlContainer As NavBarGroupControlContainer
            Get
                Return mContainer
            End Get
            Set(value As NavBarGroupControlContainer)
                mContainer = value : Changed()
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return mExpanded
            End Get
            Set(value As Boolean)
                If value = mExpanded Then Return
                mExpanded = value
                If NavBar IsNot Nothing Then NavBar.OnExpandedChanged(Me)
            End Set
        End Property

        Friend Sub Changed()
            If NavBar Is Nothing Then Return
            If mContainer IsNot Nothing AndAlso mContainer.Parent IsNot NavBar Then NavBar.Controls.Add(mContainer)
            NavBar.Changed()
        End Sub
    End Class

    Public Class NavBarGroupControlContainer
        Inherits Panel
    End Class

    Public Class NavBarItem
        Inherits Component

        Private mCaption As String = "", mVisible As Boolean = True, mHint As String = ""
        Public Event LinkClicked(sender As Object, e As NavBarLinkEventArgs)

        Public ReadOnly Property Links As New List(Of NavBarItemLink)
        Public ReadOnly Property Appearance As New Utils.AppearanceObject
        Public Property Name As String = ""
        ''' <summary>
        ''' In this stub an item's SmallImageIndex is ignored and link labels show no image, unlike
        ''' DevExpress, which draws the image at that index beside each link.
        ''' </summary>
        Public Property SmallImageIndex As Integer = -1

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = value : Changed()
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
        Public Property Hint As String
            Get
                Return mHint
            End Get
            Set(value As String)
                mHint = value : Changed()
            End Set
        End Property

        Friend Sub OnLinkClicked(link As NavBarItemLink)
            RaiseEvent LinkClicked(Me, New NavBarLinkEventArgs(link))
        End Sub

        Private Sub Changed()
            For Each l In Links
                If l.Group IsNot Nothing Then l.Group.Changed()
            Next
        End Sub
    End Class

    Public Class NavBarItemLink
        Private mVisible As Boolean = True
        Friend Group As NavBarGroup

        Public Sub New(item As NavBarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As NavBarItem

        Public ReadOnly Property Caption As String
            Get
                Return Item.Caption
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                If Group IsNot Nothing Then Group.Changed()
            End Set
        End Property
    End Class

    Public Class NavBarItemLinkCollection
        Inherits Collection(Of NavBarItemLink)
        Private ReadOnly mGroup As NavBarGroup
        Friend Sub New(group As NavBarGroup)
            mGroup = group
        End Sub
        Public Sub AddRange(links As NavBarItemLink())
            For Each l In links
                Add(l)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As NavBarItemLink)
            MyBase.InsertItem(index, item)
            item.Group = mGroup
            item.Item.Links.Add(item)
            mGroup.Changed()
        End Sub
    End Class

End Namespace
