' Stand-in for the DevExpress control library: DevExpress.XtraBars links. A link puts an item in
' one place (ribbon group, toolbar, status bar, menu) and owns the tool-strip item shown there.
Imports System.Collections.ObjectModel

Namespace DevExpress.XtraBars

    Public Class BarItemLink
        Private mVisible As Boolean = True, mInMenu As Boolean, mCaption As String
        Friend View As ToolStripItem
        Friend BeginGroup As Boolean
        ' Set for the links a BarListItem makes for its strings.
        Friend ListEntry As Boolean
        Friend Owner As BarItemLinkCollection

        Friend Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item : Me.BeginGroup = beginGroup
        End Sub

        Public ReadOnly Property Item As BarItem

        ' The link's own caption, or else the item's.
        Public Property Caption As String
            Get
                Return If(mCaption, Item.Caption)
            End Get
            Set(value As String)
                mCaption = value : UpdateView()
            End Set
        End Property

        Public ReadOnly Property ItemId As Integer
            Get
                Return Item.Id
            End Get
        End Property

        ' Takes the link out of the place that shows it.
        Public Sub Dispose()
            If Owner IsNot Nothing Then Owner.Remove(Me)
        End Sub

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value : UpdateView()
            End Set
        End Property

        ' The tool-strip item for this link; one made before is used again (an editor keeps its
        ' state when the ribbon is drawn again).
        Friend Function CreateView(inMenu As Boolean) As ToolStripItem
            If View Is Nothing OrElse View.IsDisposed OrElse mInMenu <> inMenu Then View = Item.CreateView(Me, inMenu) : mInMenu = inMenu
            UpdateView()
            Return View
        End Function

        Friend Sub UpdateView()
            If View IsNot Nothing AndAlso Not View.IsDisposed Then Item.UpdateView(Me, View)
        End Sub
    End Class

    Public Class BarEditItemLink
        Inherits BarItemLink

        Friend Sub New(item As BarEditItem, beginGroup As Boolean)
            MyBase.New(item, beginGroup)
        End Sub

        Public ReadOnly Property Edit As XtraEditors.Repository.RepositoryItem
            Get
                Return DirectCast(Item, BarEditItem).Edit
            End Get
        End Property

        Public Property EditValue As Object
            Get
                Return DirectCast(Item, BarEditItem).EditValue
            End Get
            Set(value As Object)
                DirectCast(Item, BarEditItem).EditValue = value
            End Set
        End Property
    End Class

    Public Class BarItemLinkCollection
        Inherits Collection(Of BarItemLink)

        ' Called when links come or go, so that the place showing them is drawn again.
        Private ReadOnly mChanged As Action

        Friend Sub New(changed As Action)
            mChanged = changed
        End Sub

        Public Overloads Function Add(item As BarItem) As BarItemLink
            Return Add(item, False)
        End Function

        Public Overloads Function Add(item As BarItem, beginGroup As Boolean) As BarItemLink
            Dim link = If(TypeOf item Is BarEditItem, New BarEditItemLink(DirectCast(item, BarEditItem), beginGroup), New BarItemLink(item, beginGroup))
            Add(link)
            Return link
        End Function

        Protected Overrides Sub InsertItem(index As Integer, link As BarItemLink)
            MyBase.InsertItem(index, link)
            link.Owner = Me
            If Not link.ListEntry Then link.Item.Links.Add(link)
            Notify()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Drop(Me(index))
            MyBase.RemoveItem(index)
            Notify()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each l In Me
                Drop(l)
            Next
            MyBase.ClearItems()
            Notify()
        End Sub

        Private Shared Sub Drop(link As BarItemLink)
            link.Owner = Nothing
            link.Item.Links.Remove(link)
            If link.View IsNot Nothing Then link.View.Dispose() : link.View = Nothing
        End Sub

        Private Sub Notify()
            If mChanged IsNot Nothing Then mChanged()
        End Sub

        ' Puts a tool-strip item for each link on a strip or menu.
        Friend Sub FillStrip(items As ToolStripItemCollection, inMenu As Boolean)
            For Each l In Me
                If l.BeginGroup AndAlso items.Count > 0 Then items.Add(New ToolStripSeparator)
                Dim v = l.CreateView(inMenu)
                If l.Item.Alignment = BarItemLinkAlignment.Right Then v.Alignment = ToolStripItemAlignment.Right
                items.Add(v)
                l.UpdateView()
            Next
        End Sub

        ' Takes off what a strip or menu showed (the links keep their items for next time). One
        ' by one, so that a hosted editor leaves the strip with its item and comes back with it.
        Friend Shared Sub ClearStrip(items As ToolStripItemCollection)
            For Each v In items.Cast(Of ToolStripItem)().ToArray()
                items.Remove(v)
            Next
        End Sub
    End Class

End Namespace
