' Stand-in for the DevExpress control library: the list boxes of DevExpress.XtraEditors
' (ListBoxControl and ImageListBoxControl on a ListBox, CheckedListBoxControl on a CheckedListBox).
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors

    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Private ReadOnly mItems As ListBoxItemCollection

        Public Sub New()
            mItems = New ListBoxItemCollection(Me)
            IntegralHeight = False
        End Sub

        Public Shadows ReadOnly Property Items As ListBoxItemCollection
            Get
                Return mItems
            End Get
        End Property

        Public ReadOnly Property ItemCount As Integer
            Get
                Return MyBase.Items.Count
            End Get
        End Property

        ' The value (ValueMember field) of the item at an index.
        Public Function GetItemValue(index As Integer) As Object
            If index < 0 OrElse index >= MyBase.Items.Count Then Return Nothing
            Return FilterItemOnProperty(MyBase.Items(index), ValueMember)
        End Function

        ' An index past the last item selects no further than the last one (none in an empty list):
        ' the list does not throw for it.
        Public Overrides Property SelectedIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(value As Integer)
                MyBase.SelectedIndex = Math.Min(value, MyBase.Items.Count - 1)
            End Set
        End Property

        ' The selected item's value: its ValueMember field, or the item itself where none is set.
        ' Setting it selects the first item with that value, or none.
        Public Shadows Property SelectedValue As Object
            Get
                Return GetItemValue(SelectedIndex)
            End Get
            Set(value As Object)
                Dim i = 0
                Do While i < MyBase.Items.Count AndAlso Not Object.Equals(GetItemValue(i), value)
                    i += 1
                Loop
                SelectedIndex = If(i < MyBase.Items.Count, i, -1)
            End Set
        End Property

        Public Property SortOrder As SortOrder
            Get
                Return If(Sorted, SortOrder.Ascending, SortOrder.None)
            End Get
            Set(value As SortOrder)
                Sorted = value <> SortOrder.None
            End Set
        End Property

        Public Shadows ReadOnly Property SelectedItems As SelectedItemCollection
            Get
                Return New SelectedItemCollection(Me)
            End Get
        End Property

        Public Class SelectedItemCollection
            Implements IEnumerable

            Private ReadOnly mOwner As ListBoxControl

            Friend Sub New(owner As ListBoxControl)
                mOwner = owner
            End Sub

            Public ReadOnly Property Count As Integer
                Get
                    Return mOwner.BaseSelectedItems.Count
                End Get
            End Property
            Default Public ReadOnly Property Item(index As Integer) As Object
                Get
                    Return mOwner.BaseSelectedItems(index)
                End Get
            End Property
            Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
                Return mOwner.BaseSelectedItems.GetEnumerator()
            End Function
        End Class

        Private ReadOnly Property BaseSelectedItems As SelectedObjectCollection
            Get
                Return MyBase.SelectedItems
            End Get
        End Property

        ''' <summary>
        ''' BeginInit and EndInit are both empty in this stub, so nothing set between them is held
        ''' back. The DevExpress control defers its initialization until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' A checked list whose items are CheckedListBoxItems. ItemChecking is raised before a check
    ' changes (and may cancel it), ItemCheck after.
    Public Class BaseCheckedListBoxControl
        Inherits CheckedListBox
        Implements ISupportInitialize

        Private mInCheck As Boolean, mBorder As BorderStyles = BorderStyles.Default
        Private ReadOnly mItems As CheckedListBoxItemCollection

        Public Sub New()
            mItems = New CheckedListBoxItemCollection(Me)
            IntegralHeight = False
            AddHandler Appearance.Change, Sub() AppearanceUse.Apply(Appearance, Me)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject

        Public Shadows ReadOnly Property Items As CheckedListBoxItemCollection
            Get
                Return mItems
            End Get
        End Property

        Public ReadOnly Property ItemCount As Integer
            Get
                Return mItems.Count
            End Get
        End Property

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return mBorder
            End Get
            Set(value As BorderStyles)
                mBorder = value
                MyBase.BorderStyle = If(value = BorderStyles.Default, Windows.Forms.BorderStyle.Fixed3D, ToWinForms(value))
            End Set
        End Property

        Public Property SortOrder As SortOrder
            Get
                Return If(Sorted, SortOrder.Ascending, SortOrder.None)
            End Get
            Set(value As SortOrder)
                Sorted = value <> SortOrder.None
            End Set
        End Property

        ' A checked list selects one item at most.
        Public Overrides Property SelectionMode As SelectionMode
            Get
                Return MyBase.SelectionMode
            End Get
            Set(value As SelectionMode)
                MyBase.SelectionMode = If(value = SelectionMode.None, SelectionMode.None, SelectionMode.One)
            End Set
        End Property

        Public Shadows ReadOnly Property SelectedValue As Object
            Get
                Return If(SelectedIndex < 0, Nothing, mItems(SelectedIndex).Value)
            End Get
        End Property

        Public Shadows Event ItemCheck As ItemCheckEventHandler
        Public Event ItemChecking As ItemCheckingEventHandler

        ' An item's own state as it is added: no user checked it, so no ItemCheck.
        Friend Sub SetAddedState(index As Integer, state As CheckState)
            mInCheck = True
            Try
                SetItemCheckState(index, state)
            Finally
                mInCheck = False
            End Try
        End Sub

        Protected Overrides Sub OnItemCheck(e As Windows.Forms.ItemCheckEventArgs)
            If mInCheck Then Return
            Dim ce As New ItemCheckingEventArgs(e.Index, e.NewValue, e.CurrentValue)
            RaiseEvent ItemChecking(Me, ce)
            If ce.Cancel Then e.NewValue = e.CurrentValue : Return
            e.NewValue = ce.NewValue
            mInCheck = True
            Try
                SetItemCheckState(e.Index, e.NewValue)
            Finally
                mInCheck = False
            End Try
            RaiseEvent ItemCheck(Me, New Controls.ItemCheckEventArgs(e.Index, e.NewValue))
        End Sub

        Public Shadows ReadOnly Property CheckedItems As CheckedItemCollection
            Get
                Return New CheckedItemCollection(Me)
            End Get
        End Property
        Public Shadows ReadOnly Property CheckedIndices As CheckedIndexCollection
            Get
                Return New CheckedIndexCollection(Me)
            End Get
        End Property

        ' The indices of the checked items, in list order.
        Friend Function CheckedList() As List(Of Integer)
            Dim l As New List(Of Integer)
            For i = 0 To MyBase.Items.Count - 1
                If GetItemCheckState(i) = CheckState.Checked Then l.Add(i)
            Next
            Return l
        End Function

        ' The values of the checked items.
        Public Class CheckedItemCollection
            Implements IEnumerable

            Private ReadOnly mOwner As BaseCheckedListBoxControl

            Friend Sub New(owner As BaseCheckedListBoxControl)
                mOwner = owner
            End Sub

            Public ReadOnly Property Count As Integer
                Get
                    Return mOwner.CheckedList().Count
                End Get
            End Property
            Default Public ReadOnly Property Item(index As Integer) As Object
                Get
                    Return mOwner.Items(mOwner.CheckedList()(index)).Value
                End Get
            End Property
            Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
                Return mOwner.CheckedList().Select(Function(i) mOwner.Items(i).Value).GetEnumerator()
            End Function
        End Class

        Public Class CheckedIndexCollection
            Implements IEnumerable

            Private ReadOnly mOwner As BaseCheckedListBoxControl

            Friend Sub New(owner As BaseCheckedListBoxControl)
                mOwner = owner
            End Sub

            Public ReadOnly Property Count As Integer
                Get
                    Return mOwner.CheckedList().Count
                End Get
            End Property
            Default Public ReadOnly Property Item(index As Integer) As Integer
                Get
                    Return mOwner.CheckedList()(index)
                End Get
            End Property
            Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
                Return mOwner.CheckedList().GetEnumerator()
            End Function
        End Class

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CheckedListBoxControl
        Inherits BaseCheckedListBoxControl
    End Class

    Public Class ImageListBoxItem
        Public Sub New(value As Object, imageIndex As Integer)
            Me.Value = value : Me.ImageIndex = imageIndex
        End Sub
        Public Property Value As Object
        Public Property ImageIndex As Integer
        Public Overrides Function ToString() As String
            Return If(Value Is Nothing, "", Value.ToString())
        End Function
    End Class

    Public Class ImageListBoxItemCollection
        Private ReadOnly mOwner As ListBox

        Friend Sub New(owner As ListBox)
            mOwner = owner
        End Sub

        Public Function Add(value As Object, imageIndex As Integer) As Integer
            Return mOwner.Items.Add(New ImageListBoxItem(value, imageIndex))
        End Function
        Default Public ReadOnly Property Item(index As Integer) As ImageListBoxItem
            Get
                Return DirectCast(mOwner.Items(index), ImageListBoxItem)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return mOwner.Items.Count
            End Get
        End Property
        Public Sub Clear()
            mOwner.Items.Clear()
        End Sub
    End Class

    ' A list whose items each show an image of ImageList beside their text.
    Public Class ImageListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Private ReadOnly mItems As ImageListBoxItemCollection
        Private mList As Object

        Public Sub New()
            mItems = New ImageListBoxItemCollection(Me)
            IntegralHeight = False
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        Public Shadows ReadOnly Property Items As ImageListBoxItemCollection
            Get
                Return mItems
            End Get
        End Property

        Public Property ImageList As Object
            Get
                Return mList
            End Get
            Set(value As Object)
                mList = value
                Dim img = ImageOf(value, 0)
                If img IsNot Nothing Then ItemHeight = Math.Min(255, Math.Max(Font.Height, img.Height + 2))
                Invalidate()
            End Set
        End Property

        Public Shadows ReadOnly Property SelectedValue As Object
            Get
                Return If(SelectedIndex < 0, Nothing, mItems(SelectedIndex).Value)
            End Get
        End Property

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < MyBase.Items.Count Then
                Dim it = mItems(e.Index)
                Dim img = ImageOf(mList, it.ImageIndex)
                Dim x = e.Bounds.X + 2
                If img IsNot Nothing Then e.Graphics.DrawImage(img, x, e.Bounds.Y + 1, img.Width, img.Height) : x += img.Width + 4
                TextRenderer.DrawText(e.Graphics, it.ToString(), e.Font, New Rectangle(x, e.Bounds.Y, e.Bounds.Right - x, e.Bounds.Height), e.ForeColor, TextFormatFlags.VerticalCenter)
            End If
            e.DrawFocusRectangle()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
