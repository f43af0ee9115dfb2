' Stand-in for the DevExpress control library: DevExpress.XtraBars items. An item is a component;
' each link of it (in a ribbon group, toolbar, status bar or menu) shows it as a tool-strip item,
' and every change of caption, state or visibility goes on to those tool-strip items at once.
Imports System.Collections.ObjectModel
Imports DevExpress.XtraBars.Ribbon

Namespace DevExpress.XtraBars

    ''' <summary>
    ''' Only two values here; DevExpress's BarItemVisibility also has OnlyInCustomizing and
    ''' OnlyInRuntime.
    ''' </summary>
    Public Enum BarItemVisibility
        Always
        Never
    End Enum

    Public Enum BarButtonStyle
        [Default]
        Check
        DropDown
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        CaptionGlyph
    End Enum

    Public Enum BarItemLinkAlignment
        [Default]
        Right
    End Enum

    ''' <summary>
    ''' Carries only Item here; DevExpress's ItemClickEventArgs also gives the Link that was
    ''' clicked.
    ''' </summary>
    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As BarItem
    End Class

    Public Class ItemCancelEventArgs
        Inherits CancelEventArgs
    End Class

    Public Class ListItemClickEventArgs
        Inherits EventArgs
        Public Sub New(index As Integer)
            Me.Index = index
        End Sub
        Public ReadOnly Property Index As Integer
    End Class

    Public Class BarManagerCategory
        Friend ReadOnly CategoryName As String, CategoryGuid As Guid
        Public Sub New()
        End Sub
        Public Sub New(name As String, guid As Guid)
            CategoryName = name : CategoryGuid = guid
        End Sub
    End Class

    ' One entry of a toolbar's, menu's or sub-menu's designer list of links.
    Public Class LinkPersistInfo
        Friend ReadOnly Item As BarItem, BeginGroup As Boolean
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item : Me.BeginGroup = beginGroup
        End Sub
    End Class

    ' The designer's list of links; adding to it adds the links to the owner's ItemLinks.
    Public Class LinksInfo
        Private ReadOnly mLinks As BarItemLinkCollection
        Friend Sub New(links As BarItemLinkCollection)
            mLinks = links
        End Sub
        Public Sub AddRange(infos As LinkPersistInfo())
            For Each i In infos
                mLinks.Add(i.Item, i.BeginGroup)
            Next
        End Sub
    End Class

    Public Class BarItem
        Inherits Component

        Private mCaption As String = "", mEnabled As Boolean = True, mVisibility As BarItemVisibility
        Private mGlyph, mLargeGlyph As Image, mTip As Utils.SuperToolTip
        Friend ReadOnly Links As New List(Of BarItemLink)
        ' The ribbon or bar manager whose Items hold this item; it is the sender of ItemClick.
        Friend Manager As Object

        Public Event ItemClick(sender As Object, e As ItemClickEventArgs)
        Public Event ItemPress(sender As Object, e As ItemClickEventArgs)

        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property Tag As Object
        Public Property CategoryGuid As Guid
        ''' <summary>
        ''' The image indexes are only kept in this stub, which draws Glyph and LargeGlyph and never
        ''' looks an index up. DevExpress takes the image at that index from the manager's image
        ''' list.
        ''' </summary>
        Public Property ImageIndex As Integer = -1
        Public Property LargeImageIndex As Integer = -1
        Public Property RibbonStyle As RibbonItemStyles
        Public Property PaintStyle As BarItemPaintStyle
        Public Property Alignment As BarItemLinkAlignment
        Public Property Width As Integer

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = If(value, "") : Changed()
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(value As Boolean)
                mEnabled = value : Changed()
            End Set
        End Property
        Public Property Visibility As BarItemVisibility
            Get
                Return mVisibility
            End Get
            Set(value As BarItemVisibility)
                mVisibility = value : Changed()
            End Set
        End Property
        Public Property Glyph As Image
            Get
                Return mGlyph
            End Get
            Set(value As Image)
                mGlyph = value : Changed()
            End Set
        End Property
        Public Property LargeGlyph As Image
            Get
                Return mLargeGlyph
            End Get
            Set(value As Image)
                mLargeGlyph = value : Changed()
            End Set
        End Property
        Public Property SuperTip As Utils.SuperToolTip
            Get
                Return mTip
            End Get
            Set(value As Utils.SuperToolTip)
                mTip = value : Changed()
            End Set
        End Property

        Public Sub PerformClick()
            OnClick(If(Links.Count > 0, Links(0), Nothing))
        End Sub

        Friend Overridable Sub OnClick(link As BarItemLink)
            Dim e As New ItemClickEventArgs(Me)
            RaiseEvent ItemPress(Sender, e)
            RaiseEvent ItemClick(Sender, e)
            Dim r = TryCast(Manager, RibbonControl)
            If r IsNot Nothing Then r.OnItemClick(e)
        End Sub

        Friend ReadOnly Property Sender As Object
            Get
                Return If(Manager, Me)
            End Get
        End Property

        ' Shows the current state on every tool-strip item that stands for this item.
        Friend Sub Changed()
            For Each l In Links.ToArray()
                l.UpdateView()
            Next
        End Sub

        Friend Overridable Function CreateView(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim v As ToolStripItem = If(inMenu, New ToolStripMenuItem, CType(New ToolStripButton, ToolStripItem))
            AddHandler v.Click, Sub() OnClick(link)
            Return v
        End Function

        Friend Overridable Sub UpdateView(link As BarItemLink, v As ToolStripItem)
            v.Text = link.Caption.Replace("&", "&&")
            Dim large = (RibbonStyle And RibbonItemStyles.Large) <> 0 AndAlso mLargeGlyph IsNot Nothing AndAlso TypeOf v.Owner Is RibbonBody
            v.Image = If(large, mLargeGlyph, mGlyph)
            v.TextImageRelation = If(large, TextImageRelation.ImageAboveText, TextImageRelation.ImageBeforeText)
            v.ImageScaling = If(large, ToolStripItemImageScaling.SizeToFit, ToolStripItemImageScaling.None)
            v.Enabled = mEnabled
            v.Available = link.Visible AndAlso mVisibility <> BarItemVisibility.Never
            ' Only the super tip's text becomes the tool-tip here, with no image or layout, unlike
            ' DevExpress, which draws the whole super tip.
            If mTip IsNot Nothing Then v.ToolTipText = mTip.Text
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem

        Private mDown As Boolean, mOwnFont As Font, mUseOwnFont As Boolean
        Public Event DownChanged(sender As Object, e As ItemClickEventArgs)

        Public Property ButtonStyle As BarButtonStyle
        Public Property GroupIndex As Integer
        Public Property ActAsDropDown As Boolean
        ' A PopupMenu or PopupControlContainer shown under the button.
        Public Property DropDownControl As Object
        Public Property LargeWidth As Integer
        Public Property SmallWithTextWidth As Integer
        Public Property SmallWithoutTextWidth As Integer

        Public Property OwnFont As Font
            Get
                Return mOwnFont
            End Get
            Set(value As Font)
                mOwnFont = value : Changed()
            End Set
        End Property
        Public Property UseOwnFont As Boolean
            Get
                Return mUseOwnFont
            End Get
            Set(value As Boolean)
                mUseOwnFont = value : Changed()
            End Set
        End Property

        Public Property Down As Boolean
            Get
                Return mDown
            End Get
            Set(value As Boolean)
                If value = mDown Then Return
                mDown = value
                If value AndAlso GroupIndex <> 0 Then
                    ' Buttons sharing a group index are pressed one at a time.
                    For Each other In SiblingItems().OfType(Of BarButtonItem)()
                        If other IsNot Me AndAlso other.GroupIndex = GroupIndex Then other.Down = False
                    Next
                End If
                Changed()
                RaiseEvent DownChanged(Sender, New ItemClickEventArgs(Me))
            End Set
        End Property

        Private Function SiblingItems() As IEnumerable(Of BarItem)
            If TypeOf Manager Is RibbonControl Then Return DirectCast(Manager, RibbonControl).Items
            If TypeOf Manager Is BarManager Then Return DirectCast(Manager, BarManager).Items
            Return New BarItem() {}
        End Function

        Friend Overrides Sub OnClick(link As BarItemLink)
            ' A grouped check button stays down when clicked again, as DevExpress does by default,
            ' but this stub has no AllowAllUp to let it be released.
            If ButtonStyle = BarButtonStyle.Check Then Down = GroupIndex <> 0 OrElse Not mDown
            If ActAsDropDown AndAlso DropDownControl IsNot Nothing Then ShowDropDown(link) : Return
            MyBase.OnClick(link)
        End Sub

        Private Sub ShowDropDown(link As BarItemLink)
            Dim p = Cursor.Position
            Dim v = If(link IsNot Nothing, link.View, Nothing)
            If v IsNot Nothing AndAlso v.Owner IsNot Nothing AndAlso Not v.IsDisposed Then p = v.Owner.PointToScreen(New Point(v.Bounds.Left, v.Bounds.Bottom))
            If TypeOf DropDownControl Is PopupMenu Then DirectCast(DropDownControl, PopupMenu).ShowPopup(p)
            ' Any other kind of DropDownControl shows nothing here, while DevExpress also accepts
            ' a gallery drop-down.
            If TypeOf DropDownControl Is PopupControlContainer Then DirectCast(DropDownControl, PopupControlContainer).ShowPopup(p)
        End Sub

        Friend Overrides Function CreateView(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            If inMenu OrElse ButtonStyle <> BarButtonStyle.DropDown Then Return MyBase.CreateView(link, inMenu)
            ' The arrow shows the drop-down control in place of the split button's own menu.
            Dim v As New ToolStripSplitButton
            v.DropDownItems.Add(New ToolStripSeparator)
            AddHandler v.ButtonClick, Sub() OnClick(link)
            AddHandler v.DropDown.Opening, Sub(s, e)
                                               e.Cancel = True
                                               If DropDownControl IsNot Nothing Then ShowDropDown(link)
                                           End Sub
            Return v
        End Function

        Friend Overrides Sub UpdateView(link As BarItemLink, v As ToolStripItem)
            MyBase.UpdateView(link, v)
            If TypeOf v Is ToolStripButton Then DirectCast(v, ToolStripButton).Checked = mDown
            If TypeOf v Is ToolStripMenuItem Then DirectCast(v, ToolStripMenuItem).Checked = mDown
            If mUseOwnFont AndAlso mOwnFont IsNot Nothing Then v.Font = mOwnFont
        End Sub
    End Class

    Public Class BarCheckItem
        Inherits BarItem

        Private mChecked As Boolean
        Public Event CheckedChanged(sender As Object, e As ItemClickEventArgs)

        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(value As Boolean)
                SetChecked(value, Nothing)
            End Set
        End Property

        Private Sub SetChecked(value As Boolean, link As BarItemLink)
            If value = mChecked Then Return
            mChecked = value
            Changed()
            RaiseEvent CheckedChanged(Sender, New ItemClickEventArgs(Me))
        End Sub

        Friend Overrides Sub OnClick(link As BarItemLink)
            SetChecked(Not mChecked, link)
            MyBase.OnClick(link)
        End Sub

        Friend Overrides Sub UpdateView(link As BarItemLink, v As ToolStripItem)
            MyBase.UpdateView(link, v)
            If TypeOf v Is ToolStripButton Then DirectCast(v, ToolStripButton).Checked = mChecked
            If TypeOf v Is ToolStripMenuItem Then DirectCast(v, ToolStripMenuItem).Checked = mChecked
        End Sub
    End Class

    Public Class BarStaticItem
        Inherits BarItem

        Public Property TextAlignment As StringAlignment

        Friend Overrides Function CreateView(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim v As New ToolStripLabel
            AddHandler v.Click, Sub() OnClick(link)
            Return v
        End Function

        Friend Overrides Sub UpdateView(link As BarItemLink, v As ToolStripItem)
            MyBase.UpdateView(link, v)
            If Width > 0 Then v.AutoSize = False : v.Width = Width
            v.TextAlign = If(TextAlignment = StringAlignment.Near, ContentAlignment.MiddleLeft, If(TextAlignment = StringAlignment.Far, ContentAlignment.MiddleRight, ContentAlignment.MiddleCenter))
        End Sub
    End Class

    ' An item that opens a menu of its own links.
    Public Class BarSubItem
        Inherits BarItem

        Public Sub New()
            ItemLinks = New BarItemLinkCollection(Nothing)
            LinksPersistInfo = New LinksInfo(ItemLinks)
        End Sub

        Public ReadOnly Property ItemLinks As BarItemLinkCollection
        Public ReadOnly Property LinksPersistInfo As LinksInfo

        Friend Overrides Function CreateView(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim v As ToolStripDropDownItem = If(inMenu, New ToolStripMenuItem, CType(New ToolStripDropDownButton, ToolStripDropDownItem))
            v.DropDownItems.Add(New ToolStripSeparator)
            AddHandler v.DropDownOpening, Sub()
                                              BarItemLinkCollection.ClearStrip(v.DropDownItems)
                                              ItemLinks.FillStrip(v.DropDownItems, True)
                                          End Sub
            Return v
        End Function
    End Class

    ' An item that opens a menu of strings; picking one raises ListItemClick with its index.
    Public Class BarListItem
        Inherits BarItem

        Public Sub New()
            Strings = New ListStrings(Me)
            ItemLinks = New BarItemLinkCollection(Nothing)
        End Sub

        Public ReadOnly Property Strings As ListStrings
        ' One link for each string, whose Caption is the string.
        Public ReadOnly Property ItemLinks As BarItemLinkCollection
        Public Property ItemIndex As Integer = -1
        Public Event ListItemClick(sender As Object, e As ListItemClickEventArgs)

        Friend Sub StringsChanged()
            ItemLinks.Clear()
            For Each s In Strings
                ItemLinks.Add(New BarItemLink(Me, False) With {.Caption = Convert.ToString(s), .ListEntry = True})
            Next
        End Sub

        Friend Overrides Function CreateView(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim v As ToolStripDropDownItem = If(inMenu, New ToolStripMenuItem, CType(New ToolStripDropDownButton, ToolStripDropDownItem))
            v.DropDownItems.Add(New ToolStripSeparator)
            AddHandler v.DropDownOpening, Sub()
                                              BarItemLinkCollection.ClearStrip(v.DropDownItems)
                                              For i = 0 To ItemLinks.Count - 1
                                                  Dim index = i
                                                  ' The picked string is always checked here, whereas
                                                  ' DevExpress checks it only when ShowChecks is set.
                                                  Dim m As New ToolStripMenuItem(ItemLinks(i).Caption.Replace("&", "&&")) With {.Available = ItemLinks(i).Visible, .Checked = i = ItemIndex}
                                                  AddHandler m.Click, Sub() OnListItemClick(index, link)
                                                  v.DropDownItems.Add(m)
                                              Next
                                          End Sub
            Return v
        End Function

        Private Sub OnListItemClick(index As Integer, link As BarItemLink)
            ItemIndex = index
            RaiseEvent ListItemClick(Sender, New ListItemClickEventArgs(index))
            OnClick(link)
        End Sub
    End Class

    Public Class ListStrings
        Inherits Collection(Of Object)
        Private ReadOnly mOwner As BarListItem
        Friend Sub New(owner As BarListItem)
            mOwner = owner
        End Sub
        Public Sub AddRange(values As Object())
            For Each v In values
                Items.Add(v)
            Next
            mOwner.StringsChanged()
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As Object)
            MyBase.InsertItem(index, item) : mOwner.StringsChanged()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : mOwner.StringsChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : mOwner.StringsChanged()
        End Sub
    End Class

    ''' <summary>
    ''' The body is empty, so this shows as a plain button with its caption, whereas DevExpress's
    ''' button group shows its own item links side by side.
    ''' </summary>
    Public Class BarButtonGroup
        Inherits BarItem
    End Class

    ''' <summary>
    ''' The body is empty, so this shows as a plain button with its caption instead of the gallery
    ''' DevExpress shows.
    ''' </summary>
    Public Class RibbonGalleryBarItem
        Inherits BarItem
    End Class

    Public Class BarItemCollection
        Inherits Collection(Of BarItem)
        Private ReadOnly mManager As Object
        Friend Sub New(manager As Object)
            mManager = manager
        End Sub
        Public Sub AddRange(items As BarItem())
            For Each i In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As BarItem)
            MyBase.InsertItem(index, item)
            item.Manager = mManager
        End Sub
    End Class

End Namespace
