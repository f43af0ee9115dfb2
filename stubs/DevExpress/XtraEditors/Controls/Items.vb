' Stand-in for the DevExpress control library: DevExpress.XtraEditors.Controls editor buttons,
' list items and their collections.
Namespace DevExpress.XtraEditors.Controls

    Public Class EditorButton
        Private mKind As ButtonPredefines, mEnabled As Boolean = True
        ''' <summary>
        ''' Caption, Width, Visible, IsLeft and Image are Friend fields in this stub, whereas
        ''' DevExpress exposes them as public properties; changing them here raises no Changed event
        ''' on the owning collection.
        ''' </summary>
        Friend Caption As String = "", Width As Integer = -1, Visible As Boolean = True, IsLeft As Boolean, Image As Image
        Friend Owner As EditorButtonCollection

        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub
        Public Sub New(kind As ButtonPredefines)
            mKind = kind
        End Sub
        ''' <summary>
        ''' This stub ignores imageLocation and stores nothing for it, whereas DevExpress keeps it
        ''' as the button's image location.
        ''' </summary>
        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean, imageLocation As ImageLocation, image As Image)
            mKind = kind : Me.Caption = If(caption, "") : Me.Width = width : mEnabled = enabled : Me.Visible = visible
            Me.IsLeft = isLeft : Me.Image = image
        End Sub

        Public Property Kind As ButtonPredefines
            Get
                Return mKind
            End Get
            Set(value As ButtonPredefines)
                mKind = value : Changed()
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

        Private Sub Changed()
            If Owner IsNot Nothing Then Owner.RaiseChanged()
        End Sub

        ' The text the stand-in button shows for this kind.
        Friend Function Face() As String
            If Caption <> "" Then Return Caption
            Select Case Kind
                Case ButtonPredefines.Combo, ButtonPredefines.DropDown, ButtonPredefines.Down : Return "v"
                Case ButtonPredefines.Up : Return "^"
                Case ButtonPredefines.Left : Return "<"
                Case ButtonPredefines.Right : Return ">"
                Case ButtonPredefines.OK : Return "OK"
                Case ButtonPredefines.Plus : Return "+"
                Case ButtonPredefines.Minus : Return "-"
                Case ButtonPredefines.Close, ButtonPredefines.Delete, ButtonPredefines.Clear : Return "x"
                Case ButtonPredefines.Glyph : Return If(Image Is Nothing, "...", "")
                Case Else : Return "..."
            End Select
        End Function
    End Class

    Public Class EditorButtonCollection
        Inherits ObjectModel.Collection(Of EditorButton)

        Friend Event Changed As EventHandler

        Friend Sub RaiseChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Sub AddRange(buttons As EditorButton())
            For Each b In buttons
                Add(b)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
            item.Owner = Me : MyBase.InsertItem(index, item) : RaiseChanged()
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As EditorButton)
            item.Owner = Me : MyBase.SetItem(index, item) : RaiseChanged()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Owner = Nothing : MyBase.RemoveItem(index) : RaiseChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            For Each b In Me
                b.Owner = Nothing
            Next
            MyBase.ClearItems() : RaiseChanged()
        End Sub
    End Class

    Public Class ComboBoxItem
        Public Sub New()
        End Sub
        Public Sub New(value As Object)
            Me.Value = value
        End Sub
        Public Property Value As Object
        Public Overrides Function ToString() As String
            Return If(Value Is Nothing, "", Value.ToString())
        End Function
    End Class

    Public Class ListBoxItem
        Public Property Value As Object
        Public Overrides Function ToString() As String
            Return If(Value Is Nothing, "", Value.ToString())
        End Function
    End Class

    ' A list of items that is either held here or, for an editor on the screen, is the item list
    ' of its Windows Forms control.
    Public Class ComboBoxItemCollection
        Implements IList

        Private mList As IList = New ArrayList

        Friend Property List As IList
            Get
                Return mList
            End Get
            Set(value As IList)
                For Each o In mList
                    value.Add(o)
                Next
                mList = value
            End Set
        End Property

        Public Sub AddRange(items As IEnumerable)
            For Each o In items
                mList.Add(o)
            Next
        End Sub

        Default Public Property Item(index As Integer) As Object Implements IList.Item
            Get
                Return mList(index)
            End Get
            Set(value As Object)
                mList(index) = value
            End Set
        End Property
        Public ReadOnly Property Count As Integer Implements ICollection.Count
            Get
                Return mList.Count
            End Get
        End Property
        Public Function Add(value As Object) As Integer Implements IList.Add
            Return mList.Add(value)
        End Function
        Public Sub Clear() Implements IList.Clear
            mList.Clear()
        End Sub
        Public Function Contains(value As Object) As Boolean Implements IList.Contains
            Return IndexOf(value) >= 0
        End Function
        Public Function IndexOf(value As Object) As Integer Implements IList.IndexOf
            For i = 0 To mList.Count - 1
                If Object.Equals(mList(i), value) Then Return i
            Next
            Return -1
        End Function
        Private Sub Insert(index As Integer, value As Object) Implements IList.Insert
            mList.Insert(index, value)
        End Sub
        Public Sub Remove(value As Object) Implements IList.Remove
            Dim i = IndexOf(value)
            If i >= 0 Then mList.RemoveAt(i)
        End Sub
        Public Sub RemoveAt(index As Integer) Implements IList.RemoveAt
            mList.RemoveAt(index)
        End Sub
        Private ReadOnly Property IsReadOnly As Boolean Implements IList.IsReadOnly
            Get
                Return False
            End Get
        End Property
        Private ReadOnly Property IsFixedSize As Boolean Implements IList.IsFixedSize
            Get
                Return False
            End Get
        End Property
        Private ReadOnly Property SyncRoot As Object Implements ICollection.SyncRoot
            Get
                Return Me
            End Get
        End Property
        Private ReadOnly Property IsSynchronized As Boolean Implements ICollection.IsSynchronized
            Get
                Return False
            End Get
        End Property
        Private Sub CopyTo(array As Array, index As Integer) Implements ICollection.CopyTo
            mList.CopyTo(array, index)
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

    ' The items of a ListBoxControl: the list box's own items (bound rows too), as a CollectionBase.
    Public Class ListBoxItemCollection
        Inherits CollectionBase

        Private ReadOnly mOwner As ListBox

        Friend Sub New(owner As ListBox)
            mOwner = owner
        End Sub

        Private ReadOnly Property List As ListBox.ObjectCollection
            Get
                Return mOwner.Items
            End Get
        End Property

        Public Shadows ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Default Public Property Item(index As Integer) As Object
            Get
                Return List(index)
            End Get
            Set(value As Object)
                List(index) = value
            End Set
        End Property
        Public Function Add(item As Object) As Integer
            Return List.Add(item)
        End Function
        Public Sub AddRange(items As Object())
            List.AddRange(items)
        End Sub
        Public Sub Insert(index As Integer, item As Object)
            List.Insert(index, item)
        End Sub
        Public Sub Remove(item As Object)
            List.Remove(item)
        End Sub
        Public Shadows Sub RemoveAt(index As Integer)
            List.RemoveAt(index)
        End Sub
        Public Function IndexOf(item As Object) As Integer
            Return List.IndexOf(item)
        End Function
        Public Function Contains(item As Object) As Boolean
            Return List.Contains(item)
        End Function
        Public Shadows Sub Clear()
            List.Clear()
        End Sub
        Public Shadows Function GetEnumerator() As IEnumerator
            Return List.GetEnumerator()
        End Function

        ' Clear called through CollectionBase.
        Protected Overrides Sub OnClear()
            List.Clear()
        End Sub
    End Class

    Public Class RadioGroupItem
        Private mDescription As String = ""
        Friend Owner As RadioGroupItemCollection

        Public Sub New()
        End Sub
        Public Sub New(value As Object, description As String)
            Me.Value = value : mDescription = If(description, "")
        End Sub

        Public Property Value As Object
        Public Property Description As String
            Get
                Return mDescription
            End Get
            Set(v As String)
                mDescription = If(v, "") : If Owner IsNot Nothing Then Owner.RaiseChanged()
            End Set
        End Property
        Public Overrides Function ToString() As String
            Return mDescription
        End Function
    End Class

    Public Class RadioGroupItemCollection
        Inherits ObjectModel.Collection(Of RadioGroupItem)

        Friend Event Changed As EventHandler

        Friend Sub RaiseChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Sub AddRange(items As RadioGroupItem())
            For Each i In items
                i.Owner = Me : MyBase.InsertItem(Count, i)
            Next
            RaiseChanged()
        End Sub

        Friend Function GetItemIndexByValue(value As Object) As Integer
            For i = 0 To Count - 1
                If Object.Equals(Me(i).Value, value) Then Return i
            Next
            Return -1
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As RadioGroupItem)
            item.Owner = Me : MyBase.InsertItem(index, item) : RaiseChanged()
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As RadioGroupItem)
            item.Owner = Me : MyBase.SetItem(index, item) : RaiseChanged()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : RaiseChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : RaiseChanged()
        End Sub
    End Class

    Public Class CheckedListBoxItem
        Inherits ListBoxItem

        Private mState As CheckState
        Friend Owner As CheckedListBox

        Public Sub New()
        End Sub
        Public Sub New(value As Object)
            Me.Value = value
        End Sub
        Public Sub New(value As Object, isChecked As Boolean)
            Me.Value = value : mState = If(isChecked, CheckState.Checked, CheckState.Unchecked)
        End Sub
        Public Sub New(value As Object, state As CheckState)
            Me.Value = value : mState = state
        End Sub
        Public Sub New(value As Object, description As String)
            Me.Value = value : Me.Description = description
        End Sub

        Public Property Description As String
        Public Property Enabled As Boolean = True

        Public Property CheckState As CheckState
            Get
                Dim i = If(Owner Is Nothing, -1, Owner.Items.IndexOf(Me))
                Return If(i < 0, mState, Owner.GetItemCheckState(i))
            End Get
            Set(value As CheckState)
                mState = value
                Dim i = If(Owner Is Nothing, -1, Owner.Items.IndexOf(Me))
                If i >= 0 Then Owner.SetItemCheckState(i, value)
            End Set
        End Property

        Friend ReadOnly Property StoredState As CheckState
            Get
                Return mState
            End Get
        End Property

        Public Overrides Function ToString() As String
            If Not String.IsNullOrEmpty(Description) Then Return Description
            Return If(Value Is Nothing, "", Value.ToString())
        End Function
    End Class

    ' The items of a checked list: each one a CheckedListBoxItem (a plain value added is wrapped).
    Public Class CheckedListBoxItemCollection
        Implements IEnumerable

        Private ReadOnly mOwner As CheckedListBox
        Private ReadOnly mOwn As New List(Of CheckedListBoxItem)

        Friend Sub New()
        End Sub
        Friend Sub New(owner As CheckedListBox)
            mOwner = owner
        End Sub

        Private Shared Function Wrap(value As Object) As CheckedListBoxItem
            Return If(TryCast(value, CheckedListBoxItem), New CheckedListBoxItem(value))
        End Function

        Public Function Add(value As Object) As Integer
            Dim it = Wrap(value)
            If mOwner Is Nothing Then mOwn.Add(it) : Return mOwn.Count - 1
            it.Owner = mOwner
            Dim state = it.StoredState
            Dim i = mOwner.Items.Add(it)
            If state = CheckState.Unchecked Then Return i
            If TypeOf mOwner Is BaseCheckedListBoxControl Then DirectCast(mOwner, BaseCheckedListBoxControl).SetAddedState(i, state) Else mOwner.SetItemCheckState(i, state)
            Return i
        End Function
        Public Function Add(value As Object, isChecked As Boolean) As Integer
            Return Add(New CheckedListBoxItem(value, isChecked))
        End Function
        Public Function Add(value As Object, state As CheckState) As Integer
            Return Add(New CheckedListBoxItem(value, state))
        End Function
        Public Function Add(value As Object, state As CheckState, enabled As Boolean) As Integer
            Return Add(New CheckedListBoxItem(value, state) With {.Enabled = enabled})
        End Function
        Public Sub AddRange(items As Object())
            For Each o In items
                Add(o)
            Next
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As CheckedListBoxItem
            Get
                Return If(mOwner Is Nothing, mOwn(index), DirectCast(mOwner.Items(index), CheckedListBoxItem))
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return If(mOwner Is Nothing, mOwn.Count, mOwner.Items.Count)
            End Get
        End Property
        Public Sub Clear()
            If mOwner Is Nothing Then mOwn.Clear() Else mOwner.Items.Clear()
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim l As New List(Of CheckedListBoxItem)
            For i = 0 To Count - 1
                l.Add(Item(i))
            Next
            Return l.GetEnumerator()
        End Function
    End Class

    Public Class LookUpColumnInfo
        Public Sub New()
        End Sub
        Public Sub New(fieldName As String, width As Integer, caption As String)
            Me.FieldName = fieldName : Me.Width = width : Me.Caption = caption
        End Sub
        Public Property FieldName As String
        Public Property Width As Integer
        Public Property Caption As String
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits ObjectModel.Collection(Of LookUpColumnInfo)
    End Class

End Namespace
