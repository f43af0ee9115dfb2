' Stand-in for the DevExpress control library: DateEdit and TimeEdit of DevExpress.XtraEditors on a
' Windows Forms DateTimePicker (an empty value shows the null text), SpinEdit on a NumericUpDown.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    ' What DateEdit and TimeEdit share: the picker, its format and the value as a date.
    Friend Module DatePicking
        Function Picker(edit As BaseEdit) As DateTimePicker
            Return DirectCast(edit.Inner, DateTimePicker)
        End Function

        ' A value given as text or a date, as a date (Nothing when empty or not a date).
        Function AsDate(value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
            If TypeOf value Is Date Then Return value
            Dim d As Date
            If Date.TryParse(value.ToString(), d) Then Return d
            Return Nothing
        End Function

        ' Shows a value in the picker (for a time only its time of day counts).
        Sub Write(edit As TextEdit, value As Object, format As String, timeOnly As Boolean)
            Dim p = Picker(edit), d = AsDate(value)
            If timeOnly AndAlso d IsNot Nothing Then d = Date.Today.Add(CDate(d).TimeOfDay)
            If d Is Nothing OrElse CDate(d) < DateTimePicker.MinimumDateTime OrElse CDate(d) > DateTimePicker.MaximumDateTime Then
                p.CustomFormat = If(edit.Properties.NullText = "", " ", "'" & edit.Properties.NullText.Replace("'", "''") & "'")
            Else
                p.CustomFormat = format
                p.Value = CDate(d)
            End If
        End Sub

        Function Text(value As Object, format As String) As String
            Dim d = AsDate(value)
            Return If(d Is Nothing, "", CDate(d).ToString(format))
        End Function

        ' The format the mask or display format asks for, else the given one.
        Function FormatOf(p As RepositoryItemTextEdit, fallback As String) As String
            If p.Mask.EditMask <> "" Then Return Expand(p.Mask.EditMask, fallback)
            If p.DisplayFormat.FormatString <> "" Then Return Expand(p.DisplayFormat.FormatString, fallback)
            Return fallback
        End Function

        ' One-letter standard formats written out, since the picker takes only custom ones.
        Private Function Expand(f As String, fallback As String) As String
            If f.Length <> 1 Then Return f
            Dim i = Globalization.CultureInfo.CurrentCulture.DateTimeFormat
            Select Case f
                Case "d" : Return i.ShortDatePattern
                Case "D" : Return i.LongDatePattern
                Case "t" : Return i.ShortTimePattern
                Case "T" : Return i.LongTimePattern
                Case "g" : Return i.ShortDatePattern & " " & i.ShortTimePattern
                Case "G" : Return i.ShortDatePattern & " " & i.LongTimePattern
                Case Else : Return fallback
            End Select
        End Function
    End Module

    Public Class DateEdit
        Inherits PopupBaseEdit

        Public Sub New()
            AddHandler Picker(Me).ValueChanged, Sub() Picked()
            AddHandler Picker(Me).CloseUp, Sub()
                                                If EditValue Is Nothing Then Picked()
                                                RaiseClosed(PopupCloseMode.Normal)
                                            End Sub
            AddHandler Picker(Me).DropDown, Sub() RaisePopup()
            ShowValue()
        End Sub

        Protected Overrides Function CreateInner() As Control
            Return New DateTimePicker With {.Format = DateTimePickerFormat.Custom}
        End Function
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemDateEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        Public Event DateTimeChanged As EventHandler

        Private ReadOnly Property Format As String
            Get
                Return FormatOf(Properties, Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern)
            End Get
        End Property

        ' A value that is no date (empty, DBNull) gives the null date: Properties.NullDate, else Date.MinValue.
        Public Property DateTime As Date
            Get
                Dim d = AsDate(EditValue)
                If d Is Nothing Then d = AsDate(Properties.NullDate)
                Return If(d Is Nothing, Date.MinValue, CDate(d))
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return MyBase.EditValue
            End Get
            Set(value As Object)
                MyBase.EditValue = If(TypeOf value Is String, AsDate(value), value)
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return DatePicking.Text(EditValue, Format)
            End Get
            Set(value As String)
                EditValue = AsDate(value)
            End Set
        End Property

        Private Sub Picked()
            If Updating Then Return
            If Properties.ReadOnly Then ShowValue() : Return
            Dim d = Picker(Me).Value
            If Not (Format.Contains("H") OrElse Format.Contains("h") OrElse Format.Contains("m")) Then d = d.Date
            SetEditValue(d, True)
        End Sub

        Protected Overrides Sub WriteValue(value As Object)
            Write(Me, value, Format, False)
        End Sub
        Protected Overrides Sub InnerTextChanged()
            OnTextChanged(EventArgs.Empty)
        End Sub
        Protected Overrides Sub OnEditValueChanged()
            RaiseEvent DateTimeChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Not e.Handled AndAlso (e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back) AndAlso Not Properties.ReadOnly AndAlso Properties.AllowNullInput <> Utils.DefaultBoolean.False Then
                EditValue = Nothing : e.Handled = True
            End If
        End Sub

        Protected Overrides Function ShowsButton(b As EditorButton) As Boolean
            Return b.Visible AndAlso b.Kind <> ButtonPredefines.Combo AndAlso b.Kind <> ButtonPredefines.DropDown
        End Function

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Picker(Me).Enabled = True
            ShowValue()
        End Sub
    End Class

    Public Class BaseSpinEdit
        Inherits ButtonEdit

        Protected Overrides Function ShowsButton(b As EditorButton) As Boolean
            Return b.Visible AndAlso b.Kind <> ButtonPredefines.Ellipsis AndAlso b.Kind <> ButtonPredefines.Combo
        End Function
    End Class

    Public Class TimeEdit
        Inherits BaseSpinEdit

        Public Sub New()
            AddHandler Picker(Me).ValueChanged, Sub() Picked()
            ShowValue()
        End Sub

        Protected Overrides Function CreateInner() As Control
            Return New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .ShowUpDown = True}
        End Function
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTimeEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTimeEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemTimeEdit)
            End Get
        End Property

        Private ReadOnly Property Format As String
            Get
                Return FormatOf(Properties, Globalization.CultureInfo.CurrentCulture.DateTimeFormat.LongTimePattern)
            End Get
        End Property

        Public Property Time As Date
            Get
                Dim d = AsDate(EditValue)
                Return If(d Is Nothing, Date.MinValue, CDate(d))
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return MyBase.EditValue
            End Get
            Set(value As Object)
                MyBase.EditValue = If(TypeOf value Is String, AsDate(value), value)
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return DatePicking.Text(EditValue, Format)
            End Get
            Set(value As String)
                EditValue = AsDate(value)
            End Set
        End Property

        ' A time picked keeps the date the value had.
        Private Sub Picked()
            If Updating Then Return
            If Properties.ReadOnly Then ShowValue() : Return
            Dim old = AsDate(EditValue)
            SetEditValue(If(old Is Nothing, Date.Today, CDate(old).Date).Add(Picker(Me).Value.TimeOfDay), True)
        End Sub

        Protected Overrides Sub WriteValue(value As Object)
            Write(Me, value, Format, True)
        End Sub
        Protected Overrides Sub InnerTextChanged()
            OnTextChanged(EventArgs.Empty)
        End Sub
        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            ShowValue()
        End Sub
    End Class

    Public Class SpinEdit
        Inherits BaseSpinEdit

        Public Sub New()
            AddHandler Spin.ValueChanged, Sub()
                                              If Updating Then Return
                                              If Properties.ReadOnly Then ShowValue() Else SetEditValue(Spin.Value, False)
                                          End Sub
            EditValue = 0D
            ApplyProperties()
        End Sub

        Protected Overrides Function CreateInner() As Control
            Return New NumericUpDown With {.Minimum = Decimal.MinValue, .Maximum = Decimal.MaxValue, .DecimalPlaces = 2}
        End Function
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemSpinEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemSpinEdit)
            End Get
        End Property

        Private ReadOnly Property Spin As NumericUpDown
            Get
                Return DirectCast(Inner, NumericUpDown)
            End Get
        End Property

        Public Property Value As Decimal
            Get
                Dim v = EditValue
                If v Is Nothing OrElse IsDBNull(v) OrElse Not IsNumeric(v) Then Return 0D
                Return CDec(v)
            End Get
            Set(v As Decimal)
                EditValue = v
            End Set
        End Property

        Protected Overrides Sub WriteValue(value As Object)
            Dim d = If(value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso IsNumeric(value), CDec(value), 0D)
            Spin.Value = Math.Min(Spin.Maximum, Math.Max(Spin.Minimum, d))
        End Sub

        ' Typed digits count at once, not only when the box is left.
        Protected Overrides Sub InnerTextChanged()
            Dim d As Decimal
            If Not Updating AndAlso Not Properties.ReadOnly AndAlso Decimal.TryParse(Inner.Text, d) Then SetEditValue(d, False)
            OnTextChanged(EventArgs.Empty)
        End Sub

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim p = Properties, s = Spin
            ' When MinValue and MaxValue are both 0, the DevExpress SpinEdit sets no limit at all.
            ' This stub still keeps the value between minus and plus one trillion, and WriteValue
            ' clamps any value it shows to that range.
            Dim unlimited = p.MinValue = 0 AndAlso p.MaxValue = 0
            s.Minimum = If(unlimited, -1000000000000D, p.MinValue)
            s.Maximum = If(unlimited, 1000000000000D, Math.Max(p.MinValue, p.MaxValue))
            s.Increment = p.Increment
            s.ReadOnly = p.ReadOnly
            Dim digits As Integer
            Dim m = p.Mask.EditMask
            If m.Length > 1 AndAlso "nNfF".Contains(m(0)) AndAlso Integer.TryParse(m.Substring(1), digits) Then
                s.DecimalPlaces = digits
            Else
                s.DecimalPlaces = If(p.IsFloatValue, 2, 0)
            End If
            If m.Length > 0 AndAlso "nN".Contains(m(0)) Then s.ThousandsSeparator = True
            ShowValue()
        End Sub
    End Class

End Namespace
