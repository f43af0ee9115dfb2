' Stand-in for the DevExpress control library: CheckEdit (on a CheckBox), RadioGroup (a panel of
' RadioButtons), PictureEdit (PictureBox), ProgressBarControl (ProgressBar) and TrackBarControl
' (TrackBar) of DevExpress.XtraEditors.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Class CheckEdit
        Inherits BaseEdit

        Public Sub New()
            AddHandler Box.CheckStateChanged, Sub() Toggled()
            EditValue = False
            ApplyProperties()
        End Sub

        Protected Overrides Function CreateInner() As Control
            Return New CheckBox With {.AutoSize = False}
        End Function
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemCheckEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemCheckEdit)
            End Get
        End Property

        Private ReadOnly Property Box As CheckBox
            Get
                Return DirectCast(Inner, CheckBox)
            End Get
        End Property

        Public Event CheckedChanged As EventHandler
        Public Event CheckStateChanged As EventHandler

        Public Property Checked As Boolean
            Get
                Return CheckState = CheckState.Checked
            End Get
            Set(value As Boolean)
                CheckState = If(value, CheckState.Checked, CheckState.Unchecked)
            End Set
        End Property

        Public Property CheckState As CheckState
            Get
                Return StateOf(EditValue)
            End Get
            Set(value As CheckState)
                EditValue = If(value = CheckState.Checked, Properties.ValueChecked, If(value = CheckState.Unchecked, Properties.ValueUnchecked, Nothing))
            End Set
        End Property

        Private Function StateOf(v As Object) As CheckState
            If Object.Equals(v, Properties.ValueChecked) Then Return CheckState.Checked
            If Object.Equals(v, Properties.ValueUnchecked) Then Return CheckState.Unchecked
            If TypeOf v Is Boolean Then Return If(CBool(v), CheckState.Checked, CheckState.Unchecked)
            Return If(Properties.NullStyle = StyleIndeterminate.Unchecked, CheckState.Unchecked, CheckState.Indeterminate)
        End Function

        Public Overrides Property Text As String
            Get
                Return Properties.Caption
            End Get
            Set(value As String)
                Properties.Caption = value
            End Set
        End Property

        Private Sub Toggled()
            If Updating Then Return
            If Properties.ReadOnly Then ShowValue() : Return
            CheckState = Box.CheckState
        End Sub

        Protected Overrides Sub WriteValue(value As Object)
            Box.CheckState = StateOf(value)
        End Sub

        Protected Overrides Sub OnEditValueChanged()
            RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            RaiseEvent CheckStateChanged(Me, EventArgs.Empty)
            Properties.RaiseCheckedChanged(Me, EventArgs.Empty)
            Properties.RaiseCheckStateChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub InnerTextChanged()
            OnTextChanged(EventArgs.Empty)
        End Sub

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim p = Properties
            Box.Text = p.Caption
            Box.AutoCheck = Not p.ReadOnly
            ' Only Far moves the box to the right here, and Center and Default both leave it at
            ' the left, whereas DevExpress centres the check box when GlyphAlignment is Center.
            Box.CheckAlign = If(p.GlyphAlignment = HorzAlignment.Far, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft)
            If p.Appearance.Options.UseTextOptions Then Box.TextAlign = p.Appearance.TextOptions.ContentAlignment()
        End Sub
    End Class

    Public Class RadioGroup
        Inherits BaseEdit

        Private mIndex As Integer = -1
        Private mButtons As List(Of RadioButton)

        Protected Overrides Function CreateInner() As Control
            Return New Panel
        End Function
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemRadioGroup
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemRadioGroup)
            End Get
        End Property

        Public Event SelectedIndexChanged As EventHandler

        Public Property SelectedIndex As Integer
            Get
                Return mIndex
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Properties.Items.Count Then value = -1
                If value = mIndex Then Return
                Dim old = mIndex
                mIndex = value
                If Not SetEditValue(If(value < 0, Nothing, Properties.Items(value).Value), True) Then mIndex = old : Return
                ShowValue()
                RaiseIndexChanged()
            End Set
        End Property

        Private Sub RaiseIndexChanged()
            RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            Properties.RaiseSelectedIndexChanged(Me, EventArgs.Empty)
        End Sub

        ' A value set from outside selects the first item holding it (the current one if it does).
        Protected Overrides Sub OnEditValueChanged()
            Dim items = Properties.Items
            If mIndex >= 0 AndAlso mIndex < items.Count AndAlso Object.Equals(items(mIndex).Value, EditValue) Then Return
            Dim i = items.GetItemIndexByValue(EditValue)
            If i <> mIndex Then mIndex = i : RaiseIndexChanged()
        End Sub

        Protected Overrides Sub WriteValue(value As Object)
            If mButtons Is Nothing Then Return
            For i = 0 To mButtons.Count - 1
                mButtons(i).Checked = (i = mIndex)
            Next
        End Sub

        Protected Overrides Sub InnerTextChanged()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Arrange()
        End Sub

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim items = Properties.Items
            If mIndex >= items.Count Then mIndex = -1
            If mIndex < 0 Then mIndex = items.GetItemIndexByValue(EditValue)
            If mButtons Is Nothing Then mButtons = New List(Of RadioButton)
            If mButtons.Count <> items.Count Then
                For Each b In mButtons
                    b.Dispose()
                Next
                mButtons.Clear()
                For i = 0 To items.Count - 1
                    Dim n = i
                    Dim b As New RadioButton With {.AutoCheck = False}
                    AddHandler b.Click, Sub()
                                            If Not Properties.ReadOnly Then SelectedIndex = n
                                            OnClick(EventArgs.Empty)
                                        End Sub
                    AddHandler b.KeyDown, Sub(s, e) OnKeyDown(e)
                    mButtons.Add(b) : Inner.Controls.Add(b)
                Next
            End If
            For i = 0 To items.Count - 1
                mButtons(i).Text = items(i).Description
            Next
            DirectCast(Inner, Panel).BorderStyle = ToWinForms(Properties.BorderStyle)
            Arrange()
            ShowValue()
        End Sub

        ' One item under the other when the height allows, otherwise side by side.
        Private Sub Arrange()
            If mButtons Is Nothing Then Return
            Dim n = mButtons.Count
            If n = 0 Then Return
            Dim area = Inner.ClientRectangle
            Dim rowH = Math.Max(Font.Height + 6, 18)
            Dim vertical = area.Height >= n * rowH
            For i = 0 To n - 1
                If vertical Then
                    Dim h = area.Height \ n
                    mButtons(i).Bounds = New Rectangle(4, i * h + (h - rowH) \ 2, Math.Max(10, area.Width - 8), rowH)
                Else
                    Dim w = area.Width \ n
                    mButtons(i).Bounds = New Rectangle(i * w + 4, (area.Height - rowH) \ 2, Math.Max(10, w - 4), rowH)
                End If
            Next
        End Sub
    End Class

    Friend Module Borders
        ' The Windows Forms border nearest to an editor border style.
        Function ToWinForms(style As BorderStyles) As BorderStyle
            Select Case style
                Case BorderStyles.NoBorder : Return Windows.Forms.BorderStyle.None
                Case BorderStyles.Style3D, BorderStyles.Default : Return Windows.Forms.BorderStyle.Fixed3D
                Case Else : Return Windows.Forms.BorderStyle.FixedSingle
            End Select
        End Function
    End Module

    Public Class PictureEdit
        Inherits BaseEdit

        Protected Overrides Function CreateInner() As Control
            Return New PictureBox With {.SizeMode = PictureBoxSizeMode.Normal}
        End Function
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemPictureEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemPictureEdit)
            End Get
        End Property

        Public Property Image As Image
            Get
                Return DirectCast(Inner, PictureBox).Image
            End Get
            Set(value As Image)
                EditValue = value
            End Set
        End Property

        ' An image, or the bytes of one.
        Protected Overrides Sub WriteValue(value As Object)
            Dim img = TryCast(value, Image)
            Dim bytes = TryCast(value, Byte())
            If img Is Nothing AndAlso bytes IsNot Nothing AndAlso bytes.Length > 0 Then
                Try
                    img = Image.FromStream(New IO.MemoryStream(bytes))
                Catch ex As ArgumentException
                End Try
            End If
            DirectCast(Inner, PictureBox).Image = img
        End Sub

        Protected Overrides Sub InnerTextChanged()
        End Sub

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim m As PictureBoxSizeMode
            Select Case Properties.SizeMode
                Case PictureSizeMode.Clip : m = PictureBoxSizeMode.Normal
                ' Squeeze is drawn as Zoom, so in this stub an image smaller than the control is
                ' enlarged to fit. In DevExpress, Squeeze shows a smaller image at its own size
                ' and only shrinks one that is too large.
                Case PictureSizeMode.Zoom, PictureSizeMode.Squeeze : m = PictureBoxSizeMode.Zoom
                ' StretchHorizontal and StretchVertical land here, so both stretch the image on
                ' both axes. In DevExpress each of them stretches along one axis only.
                Case Else : m = PictureBoxSizeMode.StretchImage
            End Select
            DirectCast(Inner, PictureBox).SizeMode = m
        End Sub
    End Class

    Public Class ProgressBarControl
        Inherits BaseEdit

        Public Sub New()
            EditValue = 0
        End Sub

        Protected Overrides Function CreateInner() As Control
            Return New ProgressBar
        End Function
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemProgressBar
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemProgressBar
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemProgressBar)
            End Get
        End Property

        Private ReadOnly Property Bar As ProgressBar
            Get
                Return DirectCast(Inner, ProgressBar)
            End Get
        End Property

        Public Property Position As Integer
            Get
                Return If(IsNumeric(EditValue), CInt(EditValue), 0)
            End Get
            Set(value As Integer)
                EditValue = Math.Min(Properties.Maximum, Math.Max(Properties.Minimum, value))
            End Set
        End Property

        Public Sub PerformStep()
            Position += Properties.Step
        End Sub

        Protected Overrides Sub WriteValue(value As Object)
            Dim b = Bar
            b.Value = Math.Min(b.Maximum, Math.Max(b.Minimum, If(IsNumeric(value), CInt(value), 0)))
        End Sub

        Protected Overrides Sub InnerTextChanged()
        End Sub

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim p = Properties
            Bar.Minimum = Math.Min(p.Minimum, p.Maximum) : Bar.Maximum = p.Maximum : Bar.Step = p.Step
            Bar.Style = If(p.ProgressViewStyle = ProgressViewStyle.Solid, ProgressBarStyle.Continuous, ProgressBarStyle.Blocks)
            ShowValue()
        End Sub
    End Class

    Public Class TrackBarControl
        Inherits BaseEdit
        Implements ISupportInitialize

        Public Sub New()
            AddHandler Bar.ValueChanged, Sub()
                                             If Updating Then Return
                                             If Properties.ReadOnly Then ShowValue() Else SetEditValue(Bar.Value, False)
                                         End Sub
            EditValue = 0
            ApplyProperties()
        End Sub

        Protected Overrides Function CreateInner() As Control
            Return New TrackBar With {.AutoSize = False}
        End Function
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTrackBar
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTrackBar
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemTrackBar)
            End Get
        End Property

        Private ReadOnly Property Bar As TrackBar
            Get
                Return DirectCast(Inner, TrackBar)
            End Get
        End Property

        Public Event ValueChanged As EventHandler

        Public Property Value As Integer
            Get
                Return If(IsNumeric(EditValue), CInt(EditValue), 0)
            End Get
            Set(v As Integer)
                EditValue = v
            End Set
        End Property

        Protected Overrides Sub WriteValue(value As Object)
            Bar.Value = Math.Min(Bar.Maximum, Math.Max(Bar.Minimum, If(IsNumeric(value), CInt(value), 0)))
        End Sub

        Protected Overrides Sub OnEditValueChanged()
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub InnerTextChanged()
        End Sub

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim p = Properties
            Bar.Minimum = Math.Min(p.Minimum, p.Maximum) : Bar.Maximum = p.Maximum
            Bar.LargeChange = Math.Max(1, p.LargeChange) : Bar.Orientation = p.Orientation
            ShowValue()
        End Sub

        ''' <summary>
        ''' BeginInit and EndInit do nothing in this stub, so properties set between them are
        ''' applied at once. In DevExpress, the editor puts off that work until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ZoomTrackBarControl
        Inherits TrackBarControl

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemZoomTrackBar
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemZoomTrackBar
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemZoomTrackBar)
            End Get
        End Property
    End Class

End Namespace
