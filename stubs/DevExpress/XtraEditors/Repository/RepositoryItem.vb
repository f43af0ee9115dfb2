' Stand-in for the DevExpress control library: DevExpress.XtraEditors.Repository, the settings
' ("Properties") of each editor. An editor on a form owns one and shows what it says; one that
' stands alone (in a grid or bar) keeps its settings and raises its events for the editor using it.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private mReadOnly As Boolean, mBorder As BorderStyles = BorderStyles.Default, mInit As Integer
        Friend OwnerEdit As BaseEdit

        Public Sub New()
            For Each a In {Appearance, AppearanceDisabled, AppearanceReadOnly}
                AddHandler a.Change, Sub() Changed()
            Next
        End Sub

        ' Tells the owning editor to show the settings again.
        Friend Sub Changed()
            If mInit = 0 AndAlso OwnerEdit IsNot Nothing Then OwnerEdit.ApplyProperties()
        End Sub

        ' An editor showing this item's settings and raising its events, for a grid cell or bar item.
        Friend Function CreateEditor() As BaseEdit
            ' Editors come from this fixed list, checked most derived type first. An item type not
            ' named here gets the editor of its nearest listed base. So hyperlink, grid lookup,
            ' popup container, checked combo and plain popup items all get a ButtonEdit here, and
            ' an MRU item gets a ComboBoxEdit. DevExpress instead creates the editor registered
            ' for the item's own type.
            BaseEdit.Pending = Me
            Try
                If TypeOf Me Is RepositoryItemCheckEdit Then Return New CheckEdit
                If TypeOf Me Is RepositoryItemRadioGroup Then Return New RadioGroup
                If TypeOf Me Is RepositoryItemPictureEdit Then Return New PictureEdit
                If TypeOf Me Is RepositoryItemProgressBar Then Return New ProgressBarControl
                If TypeOf Me Is RepositoryItemZoomTrackBar Then Return New ZoomTrackBarControl
                If TypeOf Me Is RepositoryItemTrackBar Then Return New TrackBarControl
                If TypeOf Me Is RepositoryItemFontEdit Then Return New FontEdit
                If TypeOf Me Is RepositoryItemComboBox Then Return New ComboBoxEdit
                If TypeOf Me Is RepositoryItemLookUpEdit Then Return New LookUpEdit
                If TypeOf Me Is RepositoryItemDateEdit Then Return New DateEdit
                If TypeOf Me Is RepositoryItemTimeEdit Then Return New TimeEdit
                If TypeOf Me Is RepositoryItemSpinEdit Then Return New SpinEdit
                If TypeOf Me Is RepositoryItemMemoExEdit Then Return New MemoExEdit
                If TypeOf Me Is RepositoryItemColorEdit Then Return New ColorEdit
                If TypeOf Me Is RepositoryItemMemoEdit Then Return New MemoEdit
                If TypeOf Me Is RepositoryItemButtonEdit Then Return New ButtonEdit
                If TypeOf Me Is RepositoryItemTextEdit Then Return New TextEdit
                BaseEdit.Pending = Nothing
                Return New TextEdit
            Finally
                BaseEdit.Pending = Nothing
            End Try
        End Function

        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public ReadOnly Property AppearanceReadOnly As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo

        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(value As Boolean)
                mReadOnly = value : Changed()
            End Set
        End Property
        Public Property BorderStyle As BorderStyles
            Get
                Return mBorder
            End Get
            Set(value As BorderStyles)
                mBorder = value : Changed()
            End Set
        End Property

        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Event KeyUp As KeyEventHandler
        Public Event MouseDown As MouseEventHandler

        Friend Sub RaiseEditValueChanged(sender As Object, e As EventArgs)
            RaiseEvent EditValueChanged(sender, e)
        End Sub
        Friend Sub RaiseEditValueChanging(sender As Object, e As ChangingEventArgs)
            RaiseEvent EditValueChanging(sender, e)
        End Sub
        Friend Sub RaiseKeyDown(sender As Object, e As KeyEventArgs)
            RaiseEvent KeyDown(sender, e)
        End Sub
        Friend Sub RaiseKeyPress(sender As Object, e As KeyPressEventArgs)
            RaiseEvent KeyPress(sender, e)
        End Sub
        Friend Sub RaiseKeyUp(sender As Object, e As KeyEventArgs)
            RaiseEvent KeyUp(sender, e)
        End Sub
        Friend Sub RaiseMouseDown(sender As Object, e As MouseEventArgs)
            RaiseEvent MouseDown(sender, e)
        End Sub

        Friend ReadOnly Property Initializing As Boolean
            Get
                Return mInit > 0
            End Get
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit += 1
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If mInit > 0 Then mInit -= 1
            Changed()
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private mMax As Integer, mCasing As CharacterCasing, mPassword As Char, mNullText As String = ""

        Public Sub New()
            Mask.Owner = Me
        End Sub

        Public ReadOnly Property Mask As New Mask.MaskProperties
        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default
        Public Property ValidateOnEnterKey As Boolean
        Public Property MaxLength As Integer
            Get
                Return mMax
            End Get
            Set(value As Integer)
                mMax = value : Changed()
            End Set
        End Property
        Public Property CharacterCasing As CharacterCasing
            Get
                Return mCasing
            End Get
            Set(value As CharacterCasing)
                mCasing = value : Changed()
            End Set
        End Property
        Public Property PasswordChar As Char
            Get
                Return mPassword
            End Get
            Set(value As Char)
                mPassword = value : Changed()
            End Set
        End Property
        Public Property NullText As String
            Get
                Return mNullText
            End Get
            Set(value As String)
                mNullText = If(value, "") : Changed()
            End Set
        End Property
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit

        Private mBars As ScrollBars = ScrollBars.Vertical

        Public Property ScrollBars As ScrollBars
            Get
                Return mBars
            End Get
            Set(value As ScrollBars)
                mBars = value : Changed()
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Private mStyle As TextEditStyles

        Public Sub New()
            AddHandler Buttons.Changed, Sub() Changed()
        End Sub

        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Property ButtonsStyle As BorderStyles = BorderStyles.Default
        Public Property TextEditStyle As TextEditStyles
            Get
                Return mStyle
            End Get
            Set(value As TextEditStyles)
                mStyle = value : Changed()
            End Set
        End Property

        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler

        Friend Sub RaiseButtonClick(sender As Object, e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(sender, e)
        End Sub
        Friend Sub RaiseButtonPressed(sender As Object, e As ButtonPressedEventArgs)
            RaiseEvent ButtonPressed(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemHyperLinkEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit

        Public Property CloseOnLostFocus As Boolean = True
        Public Property CloseOnOuterMouseClick As Boolean = True
        Public Property PopupFormMinSize As Size

        Public Event Popup As EventHandler
        Public Event Closed As ClosedEventHandler
        Public Event CloseUp As CloseUpEventHandler

        Friend Sub RaisePopup(sender As Object, e As EventArgs)
            RaiseEvent Popup(sender, e)
        End Sub
        Friend Sub RaiseClosed(sender As Object, e As ClosedEventArgs)
            RaiseEvent Closed(sender, e)
        End Sub
        Friend Sub RaiseCloseUp(sender As Object, e As CloseUpEventArgs)
            RaiseEvent CloseUp(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase

        Private mSorted As Boolean

        Public ReadOnly Property Items As New ComboBoxItemCollection
        Public Property DropDownRows As Integer = 7
        Public Property Sorted As Boolean
            Get
                Return mSorted
            End Get
            Set(value As Boolean)
                mSorted = value : Changed()
            End Set
        End Property

        Public Event SelectedIndexChanged As EventHandler
        Public Event SelectedValueChanged As EventHandler

        Friend Sub RaiseSelectedIndexChanged(sender As Object, e As EventArgs)
            RaiseEvent SelectedIndexChanged(sender, e)
        End Sub
        Friend Sub RaiseSelectedValueChanged(sender As Object, e As EventArgs)
            RaiseEvent SelectedValueChanged(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemMRUEdit
        Inherits RepositoryItemComboBox
    End Class

    Public Class RepositoryItemFontEdit
        Inherits RepositoryItemComboBox

        Public Event FormatEditValue As ConvertEditValueEventHandler

        Friend Sub RaiseFormatEditValue(sender As Object, e As ConvertEditValueEventArgs)
            RaiseEvent FormatEditValue(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemLookUpEditBase
        Inherits RepositoryItemPopupBase

        Private mSource As Object, mDisplay As String = "", mValue As String = ""

        Public Property DataSource As Object
            Get
                Return mSource
            End Get
            Set(value As Object)
                mSource = value : Changed()
            End Set
        End Property
        Public Property DisplayMember As String
            Get
                Return mDisplay
            End Get
            Set(value As String)
                mDisplay = If(value, "") : Changed()
            End Set
        End Property
        Public Property ValueMember As String
            Get
                Return mValue
            End Get
            Set(value As String)
                mValue = If(value, "") : Changed()
            End Set
        End Property

        ' The rows of the data source as a list (a table gives its default view).
        Friend Function Rows() As IList
            Dim s = mSource
            If TypeOf s Is DataSet AndAlso DirectCast(s, DataSet).Tables.Count > 0 Then s = DirectCast(s, DataSet).Tables(0)
            If TypeOf s Is IListSource Then Return DirectCast(s, IListSource).GetList()
            Return TryCast(s, IList)
        End Function

        ' A field of a row of the data source, by name (the row itself when no name is given).
        Friend Shared Function Field(row As Object, name As String) As Object
            If String.IsNullOrEmpty(name) OrElse row Is Nothing Then Return row
            Dim p = TypeDescriptor.GetProperties(row).Find(name, True)
            Return If(p Is Nothing, Nothing, p.GetValue(row))
        End Function

        Friend Function KeyAt(index As Integer) As Object
            Dim r = Rows()
            If r Is Nothing OrElse index < 0 OrElse index >= r.Count Then Return Nothing
            Return Field(r(index), mValue)
        End Function

        Friend Function TextAt(index As Integer) As String
            Dim r = Rows()
            If r Is Nothing OrElse index < 0 OrElse index >= r.Count Then Return ""
            Dim v = Field(r(index), If(mDisplay = "", mValue, mDisplay))
            Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString())
        End Function

        Friend Function IndexOfKey(key As Object) As Integer
            Dim r = Rows()
            If r Is Nothing OrElse key Is Nothing Then Return -1
            For i = 0 To r.Count - 1
                Dim k = Field(r(i), mValue)
                If Object.Equals(k, key) OrElse (k IsNot Nothing AndAlso Not IsDBNull(k) AndAlso k.ToString() = key.ToString()) Then Return i
            Next
            Return -1
        End Function
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemLookUpEditBase

        Public ReadOnly Property Columns As New LookUpColumnInfoCollection
        Public Property PopupWidth As Integer
    End Class

    ' A lookup whose drop-down is a grid view of the data source.
    Public Class RepositoryItemGridLookUpEdit
        Inherits RepositoryItemLookUpEditBase

        Public Property View As XtraGrid.Views.Grid.GridView = New XtraGrid.Views.Grid.GridView

        ' The ValueMember field of a row of the data source.
        Public Function GetKeyValue(rowHandle As Integer) As Object
            ' The row handle is used as a plain index into the data source rows, so sorting or
            ' filtering in View is ignored, and an out-of-range handle gives Nothing. DevExpress
            ' resolves the handle through the rows of the popup view.
            Return KeyAt(rowHandle)
        End Function
    End Class

    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItemPopupBase

        Public Property PopupControl As PopupContainerControl

        Public Event BeforeShowMenu As BeforeShowMenuEventHandler

        Friend Sub RaiseBeforeShowMenu(sender As Object, e As BeforeShowMenuEventArgs)
            RaiseEvent BeforeShowMenu(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemMemoExEdit
        Inherits RepositoryItemPopupBase

        Public Property ScrollBars As ScrollBars = ScrollBars.Vertical
    End Class

    Public Class RepositoryItemColorEdit
        Inherits RepositoryItemPopupBase

        Public Property ShowSystemColors As Boolean = True
    End Class

    Public Class RepositoryItemCheckedComboBoxEdit
        Inherits RepositoryItemPopupBase

        Public ReadOnly Property Items As New CheckedListBoxItemCollection
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase

        Public Property NullDate As Object
        Public Property ShowToday As Boolean = True
        Public ReadOnly Property VistaTimeProperties As New RepositoryItemTimeEdit
    End Class

    Public Class RepositoryItemBaseSpinEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemBaseSpinEdit
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemBaseSpinEdit

        Private mMin, mMax As Decimal, mInc As Decimal = 1, mFloat As Boolean = True

        Public Property MinValue As Decimal
            Get
                Return mMin
            End Get
            Set(value As Decimal)
                mMin = value : Changed()
            End Set
        End Property
        Public Property MaxValue As Decimal
            Get
                Return mMax
            End Get
            Set(value As Decimal)
                mMax = value : Changed()
            End Set
        End Property
        Public Property Increment As Decimal
            Get
                Return mInc
            End Get
            Set(value As Decimal)
                mInc = value : Changed()
            End Set
        End Property
        Public Property IsFloatValue As Boolean
            Get
                Return mFloat
            End Get
            Set(value As Boolean)
                mFloat = value : Changed()
            End Set
        End Property
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private mCaption As String = "Check"

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = If(value, "") : Changed()
            End Set
        End Property
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
        Public Property NullStyle As StyleIndeterminate
        Public Property GlyphAlignment As HorzAlignment

        Public Event CheckedChanged As EventHandler
        Public Event CheckStateChanged As EventHandler

        Friend Sub RaiseCheckedChanged(sender As Object, e As EventArgs)
            RaiseEvent CheckedChanged(sender, e)
        End Sub
        Friend Sub RaiseCheckStateChanged(sender As Object, e As EventArgs)
            RaiseEvent CheckStateChanged(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem

        Public Sub New()
            AddHandler Items.Changed, Sub() Changed()
        End Sub

        Public ReadOnly Property Items As New RadioGroupItemCollection

        Public Event SelectedIndexChanged As EventHandler

        Friend Sub RaiseSelectedIndexChanged(sender As Object, e As EventArgs)
            RaiseEvent SelectedIndexChanged(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem

        Private mSize As PictureSizeMode

        Public Property ShowMenu As Boolean = True
        Public Property SizeMode As PictureSizeMode
            Get
                Return mSize
            End Get
            Set(value As PictureSizeMode)
                mSize = value : Changed()
            End Set
        End Property
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        Private mMin As Integer, mMax As Integer = 100, mStep As Integer = 10

        Public Property ShowTitle As Boolean
        Public Property ProgressViewStyle As ProgressViewStyle
        Public Property Minimum As Integer
            Get
                Return mMin
            End Get
            Set(value As Integer)
                mMin = value : Changed()
            End Set
        End Property
        Public Property Maximum As Integer
            Get
                Return mMax
            End Get
            Set(value As Integer)
                mMax = value : Changed()
            End Set
        End Property
        Public Property [Step] As Integer
            Get
                Return mStep
            End Get
            Set(value As Integer)
                mStep = value : Changed()
            End Set
        End Property
    End Class

    Public Enum ScrollThumbStyle
        Rectangle
        ArrowDownRight
    End Enum

    Public Class RepositoryItemTrackBar
        Inherits RepositoryItem

        Private mMin As Integer, mMax As Integer = 10, mLarge As Integer = 5, mOrient As Orientation

        Public Property Minimum As Integer
            Get
                Return mMin
            End Get
            Set(value As Integer)
                mMin = value : Changed()
            End Set
        End Property
        Public Property Maximum As Integer
            Get
                Return mMax
            End Get
            Set(value As Integer)
                mMax = value : Changed()
            End Set
        End Property
        Public Property LargeChange As Integer
            Get
                Return mLarge
            End Get
            Set(value As Integer)
                mLarge = value : Changed()
            End Set
        End Property
        Public Property Orientation As Orientation
            Get
                Return mOrient
            End Get
            Set(value As Orientation)
                mOrient = value : Changed()
            End Set
        End Property
    End Class

    Public Class RepositoryItemZoomTrackBar
        Inherits RepositoryItemTrackBar

        Public Property ScrollThumbStyle As ScrollThumbStyle
    End Class

End Namespace
