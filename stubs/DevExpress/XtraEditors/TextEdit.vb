' Stand-in for the DevExpress control library: the text editors of DevExpress.XtraEditors
' (TextEdit, MemoEdit, ButtonEdit, HyperLinkEdit, PopupBaseEdit, MemoExEdit, ColorEdit), each on a
' Windows Forms TextBox; editor buttons are small Buttons beside it.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Class TextEdit
        Inherits BaseEdit

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTextEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemTextEdit)
            End Get
        End Property

        Public Property ShowToolTips As Boolean = True

        Private ReadOnly Property Box As TextBox
            Get
                Return TryCast(Inner, TextBox)
            End Get
        End Property

        Public Property SelectionStart As Integer
            Get
                Return If(Box Is Nothing, 0, Box.SelectionStart)
            End Get
            Set(value As Integer)
                If Box IsNot Nothing Then Box.SelectionStart = value
            End Set
        End Property
        Public Property SelectionLength As Integer
            Get
                Return If(Box Is Nothing, 0, Box.SelectionLength)
            End Get
            Set(value As Integer)
                If Box IsNot Nothing Then Box.SelectionLength = value
            End Set
        End Property
        Public Overridable Property SelectedText As String
            Get
                Return If(Box Is Nothing, "", Box.SelectedText)
            End Get
            Set(value As String)
                If Box IsNot Nothing Then Box.SelectedText = value
            End Set
        End Property

        Public Sub SelectAll()
            If Box IsNot Nothing Then Box.SelectAll()
            Dim c = TryCast(Inner, ComboBox)
            If c IsNot Nothing Then c.SelectAll()
        End Sub

        Friend Overrides Function DisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Dim m = Properties.Mask
            ' UseMaskAsDisplayFormat is never read, so a Numeric or DateTime mask is always
            ' applied as a .NET format string, with a FormatException falling back to the base
            ' text. DevExpress uses the mask for display text only when UseMaskAsDisplayFormat is
            ' true.
            If m.EditMask <> "" AndAlso (m.MaskType = MaskType.Numeric OrElse m.MaskType = MaskType.DateTime) AndAlso TypeOf value Is IFormattable Then
                Try
                    Return DirectCast(value, IFormattable).ToString(m.EditMask, Nothing)
                Catch ex As FormatException
                End Try
            End If
            Return MyBase.DisplayText(value)
        End Function

        ' Typed text as the value: a number under a numeric mask, a date under a date mask.
        Protected Overrides Sub InnerTextChanged()
            If Not Updating AndAlso Box IsNot Nothing Then
                Dim t = Inner.Text
                Dim v As Object = t
                Select Case Properties.Mask.MaskType
                    Case MaskType.Numeric
                        Dim d As Decimal
                        v = If(Decimal.TryParse(t, Globalization.NumberStyles.Any, Nothing, d), CObj(d), If(t = "", Nothing, CObj(t)))
                    Case MaskType.DateTime, MaskType.DateTimeAdvancingCaret
                        Dim d As Date
                        v = If(Date.TryParse(t, d), CObj(d), If(t = "", Nothing, CObj(t)))
                End Select
                SetEditValue(v, False)
                OnTextChanged(EventArgs.Empty)
                Return
            End If
            MyBase.InnerTextChanged()
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Char.IsControl(e.KeyChar) Then Return
            ' Under a numeric mask this only refuses keys other than digits, minus, period and
            ' comma, and other mask types filter nothing. DevExpress masks enforce the whole mask
            ' pattern as the user types.
            If Properties.Mask.MaskType = MaskType.Numeric AndAlso Not (Char.IsDigit(e.KeyChar) OrElse "-.,".IndexOf(e.KeyChar) >= 0) Then e.Handled = True
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            If Properties.Mask.MaskType = MaskType.Numeric Then ShowValue()
        End Sub

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim p = Properties, b = Box
            If b Is Nothing Then Return
            b.ReadOnly = p.ReadOnly
            ' A MaxLength of 0 means no limit in DevExpress; here it leaves the box at the Windows
            ' Forms default of 32767 characters.
            b.MaxLength = If(p.MaxLength > 0, p.MaxLength, 32767)
            b.CharacterCasing = p.CharacterCasing
            b.PasswordChar = p.PasswordChar
            b.BorderStyle = If(p.BorderStyle = BorderStyles.NoBorder, BorderStyle.None, If(p.BorderStyle = BorderStyles.Simple OrElse p.BorderStyle = BorderStyles.Flat OrElse p.BorderStyle = BorderStyles.UltraFlat, BorderStyle.FixedSingle, BorderStyle.Fixed3D))
            Dim a = If(p.ReadOnly AndAlso p.AppearanceReadOnly.Options.UseTextOptions, p.AppearanceReadOnly, p.Appearance)
            If a.Options.UseTextOptions Then b.TextAlign = a.TextOptions.HorizontalAlignment()
            If p.ReadOnly AndAlso p.AppearanceReadOnly.Options.UseBackColor Then
                b.BackColor = p.AppearanceReadOnly.BackColor
            ElseIf p.ReadOnly AndAlso Not p.Appearance.Options.UseBackColor AndAlso Not BackColorSet Then
                b.BackColor = SystemColors.Window
            End If
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit

        Protected Overrides Function CreateInner() As Control
            Return New Mask.TextBoxMaskBox With {.Multiline = True, .AcceptsReturn = True, .ScrollBars = ScrollBars.Vertical}
        End Function
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemMemoEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property

        Public Property BorderStyle As BorderStyles
            Get
                Return Properties.BorderStyle
            End Get
            Set(value As BorderStyles)
                Properties.BorderStyle = value
            End Set
        End Property

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            DirectCast(Inner, TextBox).ScrollBars = Properties.ScrollBars
        End Sub
    End Class

    Public Class ButtonEdit
        Inherits TextEdit

        Private mShown As List(Of Button)

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemButtonEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler

        ' Raises ButtonPressed and ButtonClick for a button, as a press of it does.
        Friend Sub PressButton(b As EditorButton)
            ' Both events fire together on the button's Click, with ButtonPressed first.
            ' DevExpress raises ButtonPressed when the button is pressed down and ButtonClick only
            ' when it is released.
            Dim e As New ButtonPressedEventArgs(b)
            RaiseEvent ButtonPressed(Me, e)
            Properties.RaiseButtonPressed(Me, e)
            RaiseEvent ButtonClick(Me, e)
            Properties.RaiseButtonClick(Me, e)
            OnButtonClick(b)
        End Sub

        ' What the editor itself does when one of its buttons is clicked.
        Protected Overridable Sub OnButtonClick(b As EditorButton)
        End Sub

        ' Whether a button is drawn beside the box (a drop-down control draws its own arrow).
        Protected Overridable Function ShowsButton(b As EditorButton) As Boolean
            Return b.Visible
        End Function

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim p = Properties
            ' Every style other than Standard only makes the box read-only here, so HideTextEditor
            ' still shows the text. DevExpress hides the text box under HideTextEditor.
            If TypeOf Inner Is TextBox AndAlso p.TextEditStyle <> TextEditStyles.Standard Then DirectCast(Inner, TextBox).ReadOnly = True
            If mShown Is Nothing Then mShown = New List(Of Button)
            For Each b In mShown
                Controls.Remove(b) : b.Dispose()
            Next
            mShown.Clear()
            For Each eb In p.Buttons
                If Not ShowsButton(eb) Then Continue For
                Dim face = eb.Face()
                ' (a read-only editor's own buttons still click; a read-only drop-down does not open)
                Dim btn As New Button With {.Text = face, .Image = eb.Image, .Enabled = eb.Enabled AndAlso Not (p.ReadOnly AndAlso TypeOf Me Is PopupBaseEdit), .TabStop = False,
                    .Dock = If(eb.IsLeft, DockStyle.Left, DockStyle.Right), .FlatStyle = FlatStyle.System}
                btn.Width = If(eb.Width > 0, eb.Width, Math.Max(20, TextRenderer.MeasureText(face, Font).Width + 10))
                Dim this = eb
                AddHandler btn.Click, Sub() PressButton(this)
                mShown.Add(btn) : Controls.Add(btn)
            Next
            Inner.BringToFront()
        End Sub
    End Class

    Public Class HyperLinkEdit
        Inherits ButtonEdit

        Public Sub New()
            Inner.ForeColor = Color.Blue
            Inner.Cursor = Cursors.Hand
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemHyperLinkEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemHyperLinkEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemHyperLinkEdit)
            End Get
        End Property
    End Class

    Public Class PopupBaseEdit
        Inherits ButtonEdit

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemPopupBase
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupBase
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemPopupBase)
            End Get
        End Property

        Public Event Popup As EventHandler
        Public Event Closed As ClosedEventHandler
        Public Event CloseUp As CloseUpEventHandler

        Friend Sub RaisePopup()
            RaiseEvent Popup(Me, EventArgs.Empty)
            Properties.RaisePopup(Me, EventArgs.Empty)
        End Sub
        Friend Sub RaiseCloseUp(e As CloseUpEventArgs)
            RaiseEvent CloseUp(Me, e)
            Properties.RaiseCloseUp(Me, e)
        End Sub
        Friend Sub RaiseClosed(mode As PopupCloseMode)
            Dim e As New ClosedEventArgs(mode)
            RaiseEvent Closed(Me, e)
            Properties.RaiseClosed(Me, e)
        End Sub

        ' Opens the drop-down: the list of a combo box, or the editor's own window.
        Public Overridable Sub ShowPopup()
            Dim c = TryCast(Inner, ComboBox)
            If c IsNot Nothing Then c.DroppedDown = True
        End Sub

        Public Sub ClosePopup()
            Dim c = TryCast(Inner, ComboBox)
            If c IsNot Nothing Then c.DroppedDown = False
        End Sub

        Protected Overrides Sub OnButtonClick(b As EditorButton)
            If b.Kind = ButtonPredefines.Combo OrElse b.Kind = ButtonPredefines.DropDown Then ShowPopup()
        End Sub
    End Class

    ' The memo edited in a window that opens from the box.
    Public Class MemoExEdit
        Inherits PopupBaseEdit

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemMemoExEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoExEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemMemoExEdit)
            End Get
        End Property

        Public Overrides Sub ShowPopup()
            RaisePopup()
            Using f As New Form With {.FormBorderStyle = FormBorderStyle.SizableToolWindow, .StartPosition = FormStartPosition.Manual, .ShowInTaskbar = False,
                    .Location = PointToScreen(New Point(0, Height)), .Size = New Size(Math.Max(Width, 200), 150), .Text = ""}
                Dim t As New TextBox With {.Multiline = True, .AcceptsReturn = True, .ScrollBars = Properties.ScrollBars, .Dock = DockStyle.Fill, .Text = Text, .ReadOnly = Properties.ReadOnly}
                Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
                f.Controls.Add(t) : f.Controls.Add(ok) : f.AcceptButton = Nothing : f.CancelButton = ok
                Dim accepted = f.ShowDialog(FindForm()) = DialogResult.OK AndAlso Not Properties.ReadOnly
                Dim e As New CloseUpEventArgs(t.Text, accepted, PopupCloseMode.Normal)
                RaiseCloseUp(e)
                If e.AcceptValue Then EditValue = e.Value
                RaiseClosed(PopupCloseMode.Normal)
            End Using
        End Sub
    End Class

    Public Class ColorEdit
        Inherits PopupBaseEdit

        Public Sub New()
            Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemColorEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemColorEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemColorEdit)
            End Get
        End Property

        Public Property Color As Color
            Get
                Return If(TypeOf EditValue Is Color, DirectCast(EditValue, Color), Color.Empty)
            End Get
            Set(value As Color)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub WriteValue(value As Object)
            Dim c = If(TypeOf value Is Color, DirectCast(value, Color), Color.Empty)
            Inner.Text = If(c.IsEmpty, "", If(c.IsNamedColor, c.Name, String.Format("{0}, {1}, {2}", c.R, c.G, c.B)))
            Inner.BackColor = If(c.IsEmpty, SystemColors.Window, Color.FromArgb(255, c))
            Inner.ForeColor = If(c.GetBrightness() < 0.5, Color.White, Color.Black)
        End Sub

        Public Overrides Sub ShowPopup()
            If Properties.ReadOnly Then Return
            RaisePopup()
            Using d As New ColorDialog With {.Color = Color, .FullOpen = True}
                Dim ok = d.ShowDialog(FindForm()) = DialogResult.OK
                If ok Then Color = d.Color
                RaiseClosed(If(ok, PopupCloseMode.Normal, PopupCloseMode.Cancel))
            End Using
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            ShowPopup()
        End Sub
    End Class

End Namespace
