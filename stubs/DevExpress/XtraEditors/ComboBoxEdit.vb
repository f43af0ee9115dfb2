' Stand-in for the DevExpress control library: the drop-down editors of DevExpress.XtraEditors
' (ComboBoxEdit, FontEdit and LookUpEdit on a Windows Forms ComboBox).
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    ' A popup editor whose Inner is a ComboBox: the list opens as the drop-down, typing is refused
    ' when the editor is read-only or its text editor is disabled.
    Public Class ComboBoxEditBase
        Inherits PopupBaseEdit

        Private mLastIndex As Integer = -1

        Public Sub New()
            AddHandler Combo.SelectedIndexChanged, Sub() InnerIndexChanged()
            AddHandler Combo.DropDown, Sub() InnerDropDown()
            AddHandler Combo.DropDownClosed, Sub() RaiseClosed(PopupCloseMode.Normal)
        End Sub

        Protected Overrides Function CreateInner() As Control
            Return New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDown, .IntegralHeight = False}
        End Function

        Friend ReadOnly Property Combo As ComboBox
            Get
                Return DirectCast(Inner, ComboBox)
            End Get
        End Property

        Public Event SelectedIndexChanged As EventHandler
        Public Event SelectedValueChanged As EventHandler

        ' The index in the list of the value shown.
        Friend Overridable Function IndexOfValue() As Integer
            Return Combo.SelectedIndex
        End Function

        ' The value that the list entry at an index stands for.
        Friend Overridable Function ValueAt(index As Integer) As Object
            Return Combo.Items(index)
        End Function

        Private Sub InnerIndexChanged()
            If Not Updating Then
                If Properties.ReadOnly Then
                    ShowValue()
                Else
                    Dim i = Combo.SelectedIndex
                    If i >= 0 Then SetEditValue(ValueAt(i), False)
                End If
                CheckIndexChanged()
            End If
        End Sub

        ' SelectedIndexChanged follows EditValueChanged.
        Protected Overrides Sub OnEditValueChangedRaised()
            CheckIndexChanged()
        End Sub

        Private Sub CheckIndexChanged()
            Dim i = IndexOfValue()
            If i = mLastIndex Then Return
            mLastIndex = i
            RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            RaiseEvent SelectedValueChanged(Me, EventArgs.Empty)
            Dim p = TryCast(Properties, RepositoryItemComboBox)
            If p IsNot Nothing Then p.RaiseSelectedIndexChanged(Me, EventArgs.Empty) : p.RaiseSelectedValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub InnerDropDown()
            If Properties.ReadOnly Then BeginInvoke(New MethodInvoker(Sub() Combo.DroppedDown = False)) : Return
            For Each b In Properties.Buttons
                If b.Kind = ButtonPredefines.Combo OrElse b.Kind = ButtonPredefines.DropDown Then PressButton(b) : Exit For
            Next
            RaisePopup()
        End Sub

        Protected Overrides Function ShowsButton(b As EditorButton) As Boolean
            Return b.Visible AndAlso b.Kind <> ButtonPredefines.Combo AndAlso b.Kind <> ButtonPredefines.DropDown
        End Function

        Protected Overrides Sub OnButtonClick(b As EditorButton)
        End Sub

        Private ReadOnly Property Locked As Boolean
            Get
                Return Properties.ReadOnly OrElse Properties.TextEditStyle <> TextEditStyles.Standard
            End Get
        End Property

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Locked AndAlso (e.KeyCode = Keys.Delete OrElse (e.Control AndAlso (e.KeyCode = Keys.V OrElse e.KeyCode = Keys.X))) Then e.Handled = True : e.SuppressKeyPress = True
        End Sub
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled Then Return
            If Locked Then
                e.Handled = True
            ElseIf Properties.CharacterCasing = CharacterCasing.Upper Then
                e.KeyChar = Char.ToUpper(e.KeyChar)
            ElseIf Properties.CharacterCasing = CharacterCasing.Lower Then
                e.KeyChar = Char.ToLower(e.KeyChar)
            End If
        End Sub

        Public Overrides Property SelectedText As String
            Get
                Return Combo.SelectedText
            End Get
            Set(value As String)
                Combo.SelectedText = value
            End Set
        End Property

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Combo.MaxLength = Properties.MaxLength
        End Sub
    End Class

    Public Class ComboBoxEdit
        Inherits ComboBoxEditBase

        Protected Overrides Function CreateProperties() As RepositoryItem
            Dim p As New RepositoryItemComboBox
            p.Items.List = DirectCast(Inner, ComboBox).Items
            Return p
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemComboBox)
            End Get
        End Property

        Friend Overrides Function IndexOfValue() As Integer
            Return Properties.Items.IndexOf(EditValue)
        End Function

        Public Property SelectedIndex As Integer
            Get
                Return IndexOfValue()
            End Get
            Set(value As Integer)
                EditValue = If(value < 0 OrElse value >= Properties.Items.Count, Nothing, Properties.Items(value))
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Dim i = IndexOfValue()
                Return If(i < 0, Nothing, Properties.Items(i))
            End Get
            Set(value As Object)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub WriteValue(value As Object)
            Dim i = Properties.Items.IndexOf(value)
            If Combo.SelectedIndex <> i Then Combo.SelectedIndex = i
            If i < 0 Then Combo.Text = DisplayText(value)
        End Sub

        ' Typed text is the value, or the list item it names.
        Protected Overrides Sub InnerTextChanged()
            If Not Updating Then
                Dim i = Combo.SelectedIndex
                If i >= 0 AndAlso Combo.GetItemText(Combo.Items(i)) = Combo.Text Then SetEditValue(Combo.Items(i), False) Else SetEditValue(Combo.Text, False)
            End If
            OnTextChanged(EventArgs.Empty)
        End Sub

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            If Properties.Items.List IsNot Combo.Items Then
                ' A repository item shared with a grid or bar keeps its own list: show a copy.
                Combo.Items.Clear()
                For Each o In Properties.Items
                    Combo.Items.Add(o)
                Next
            End If
            Combo.Sorted = Properties.Sorted
            Combo.MaxDropDownItems = Math.Max(1, Properties.DropDownRows)
        End Sub
    End Class

    Public Class FontEdit
        Inherits ComboBoxEdit

        Public Sub New()
            If Properties.Items.Count > 0 Then Return
            For Each f In FontFamily.Families
                Properties.Items.Add(f.Name)
            Next
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Dim p As New RepositoryItemFontEdit
            p.Items.List = DirectCast(Inner, ComboBox).Items
            Return p
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemFontEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemFontEdit)
            End Get
        End Property
    End Class

    ' Shows one field (DisplayMember) of the rows of a data source and holds another (ValueMember).
    Public Class LookUpEdit
        Inherits ComboBoxEditBase

        ' The rows are read again when the list opens, as the program may fill the source later.
        Public Sub New()
            AddHandler Combo.DropDown, Sub() ApplyProperties()
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemLookUpEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemLookUpEdit)
            End Get
        End Property

        Friend Overrides Function IndexOfValue() As Integer
            Return Properties.IndexOfKey(EditValue)
        End Function
        Friend Overrides Function ValueAt(index As Integer) As Object
            Return Properties.KeyAt(index)
        End Function

        Public Property ItemIndex As Integer
            Get
                Return IndexOfValue()
            End Get
            Set(value As Integer)
                EditValue = Properties.KeyAt(value)
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return If(IndexOfValue() < 0, "", Properties.TextAt(IndexOfValue()))
            End Get
            Set(value As String)
                Dim r = Properties.Rows()
                If r Is Nothing Then Return
                For i = 0 To r.Count - 1
                    If Properties.TextAt(i) = value Then EditValue = Properties.KeyAt(i) : Return
                Next
            End Set
        End Property

        Protected Overrides Sub WriteValue(value As Object)
            Dim i = Properties.IndexOfKey(value)
            If Combo.SelectedIndex <> i Then Combo.SelectedIndex = i
            If i < 0 Then Combo.Text = Properties.NullText
        End Sub

        Protected Overrides Sub InnerTextChanged()
            OnTextChanged(EventArgs.Empty)
        End Sub

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim was = Updating
            Updating = True
            Try
                Combo.BeginUpdate()
                Combo.Items.Clear()
                Dim r = Properties.Rows()
                If r IsNot Nothing Then
                    For i = 0 To r.Count - 1
                        ' Each row becomes one line of its display text in a plain drop-down list.
                        ' DevExpress shows the rows in a popup grid with columns and headers.
                        Combo.Items.Add(Properties.TextAt(i))
                    Next
                End If
                Combo.EndUpdate()
                If Properties.PopupWidth > 0 Then Combo.DropDownWidth = Properties.PopupWidth
            Finally
                Updating = was
            End Try
            ShowValue()
        End Sub
    End Class

End Namespace
