' Stand-in for the DevExpress control library: the plain controls of DevExpress.XtraEditors, each a
' Windows Forms control of the same kind (LabelControl a Label, SimpleButton a Button, PanelControl a
' Panel, GroupControl a GroupBox, SplitContainerControl a SplitContainer, XtraScrollableControl a
' scrolling Panel, XtraForm a Form, XtraUserControl a UserControl, SplitterControl a Splitter,
' PopupContainerControl a Panel).
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors

    ' Applies the simple parts of an appearance (font, colours) to a control.
    Friend Module AppearanceUse
        Sub Apply(a As AppearanceObject, c As Control)
            If a.Options.UseFont AndAlso a.FontIfSet IsNot Nothing Then c.Font = a.FontIfSet
            If a.Options.UseForeColor AndAlso Not a.ForeColor.IsEmpty Then c.ForeColor = a.ForeColor
            If a.Options.UseBackColor AndAlso Not a.BackColor.IsEmpty Then c.BackColor = a.BackColor
        End Sub

        ' An image of an image list or image collection, by index.
        Function ImageOf(list As Object, index As Integer) As Image
            If index < 0 Then Return Nothing
            Dim c = TryCast(list, ImageCollection)
            If c IsNot Nothing Then Return If(index < c.Images.Count, c.Images(index), Nothing)
            Dim l = TryCast(list, ImageList)
            If l IsNot Nothing Then Return If(index < l.Images.Count, l.Images(index), Nothing)
            Return Nothing
        End Function
    End Module

    Public Class LabelControl
        Inherits Label

        Private mMode As LabelAutoSizeMode

        Public Sub New()
            AutoSize = True
            AddHandler Appearance.Change, Sub() ApplyAppearance()
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' This LookAndFeel is only held and never read, so skin and style settings change nothing
        ''' in this stub. In DevExpress, they change how the control is painted.
        ''' </summary>
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Property LineLocation As LineLocation
        Public Property ImageAlignToText As ImageAlignToText

        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return mMode
            End Get
            Set(value As LabelAutoSizeMode)
                mMode = value
                AutoSize = (value = LabelAutoSizeMode.Default OrElse value = LabelAutoSizeMode.Horizontal)
                FitHeight()
            End Set
        End Property

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.None, BorderStyles.NoBorder, BorderStyles.Simple)
            End Get
            Set(value As BorderStyles)
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder OrElse value = BorderStyles.Default, Windows.Forms.BorderStyle.None, ToWinForms(value))
            End Set
        End Property

        Private Sub ApplyAppearance()
            Dim a = Appearance
            AppearanceUse.Apply(a, Me)
            If a.Options.UseTextOptions OrElse a.TextOptions.HAlignment <> HorzAlignment.Default OrElse a.TextOptions.VAlignment <> VertAlignment.Default Then
                TextAlign = a.TextOptions.ContentAlignment(HorzAlignment.Near, VertAlignment.Top)
            End If
            If a.Image IsNot Nothing Then
                Image = a.Image
                ' Only TopCenter is honoured here, and every other ImageAlignToText value puts the
                ' image at the middle left. DevExpress can also place the image to the right of,
                ' below or beside the text as the value asks.
                ImageAlign = If(ImageAlignToText = ImageAlignToText.TopCenter, ContentAlignment.TopCenter, ContentAlignment.MiddleLeft)
            End If
            FitHeight()
        End Sub

        ' Under vertical auto-size the height follows the wrapped text.
        Private Sub FitHeight()
            If mMode <> LabelAutoSizeMode.Vertical Then Return
            Dim s = TextRenderer.MeasureText(Text, Font, New Size(Math.Max(1, Width - Padding.Horizontal), 0), TextFormatFlags.WordBreak)
            Height = s.Height + Padding.Vertical + 2
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            FitHeight()
        End Sub
        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            FitHeight()
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button

        Private mList As Object, mIndex As Integer = -1

        Public Sub New()
            AddHandler Appearance.Change, Sub() ApplyAppearance()
        End Sub

        Public Shadows ReadOnly Property Appearance As New AppearanceObject
        Public Property ToolTip As String
        Public Property ToolTipTitle As String

        Public Shadows Property ImageList As Object
            Get
                Return mList
            End Get
            Set(value As Object)
                mList = value : ShowImage()
            End Set
        End Property
        Public Shadows Property ImageIndex As Integer
            Get
                Return mIndex
            End Get
            Set(value As Integer)
                mIndex = value : ShowImage()
            End Set
        End Property

        Private Sub ShowImage()
            Dim img = ImageOf(mList, mIndex)
            If img IsNot Nothing Then Image = img
        End Sub

        Private Sub ApplyAppearance()
            Dim a = Appearance
            AppearanceUse.Apply(a, Me)
            If a.Options.UseTextOptions Then TextAlign = a.TextOptions.ContentAlignment(HorzAlignment.Center, VertAlignment.Center)
        End Sub

        Protected Overrides Sub OnMouseHover(e As EventArgs)
            MyBase.OnMouseHover(e)
            If Not String.IsNullOrEmpty(ToolTip) Then Utils.ToolTipController.Show(Nothing, Me, ToolTip, ToolTipTitle)
        End Sub
    End Class

    Public Class CheckButton
        Inherits CheckBox

        Public Sub New()
            Appearance = Windows.Forms.Appearance.Button
            TextAlign = ContentAlignment.MiddleCenter
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Private mBorder As BorderStyles = BorderStyles.Default

        Public Sub New()
            MyBase.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
            AddHandler Appearance.Change, Sub()
                                              AppearanceUse.Apply(Appearance, Me)
                                              Invalidate()
                                          End Sub
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return mBorder
            End Get
            Set(value As BorderStyles)
                mBorder = value
                MyBase.BorderStyle = If(value = BorderStyles.Default, Windows.Forms.BorderStyle.FixedSingle, ToWinForms(value))
                Invalidate()
            End Set
        End Property

        ' A second back colour paints a gradient; a border colour draws the border in it.
        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            Dim a = Appearance
            If a.Options.UseBackColor AndAlso Not a.BackColor2.IsEmpty AndAlso ClientSize.Width > 0 AndAlso ClientSize.Height > 0 Then
                Using b As New Drawing2D.LinearGradientBrush(ClientRectangle, a.BackColor, a.BackColor2, a.GradientMode)
                    e.Graphics.FillRectangle(b, ClientRectangle)
                End Using
            Else
                MyBase.OnPaintBackground(e)
            End If
            If a.Options.UseBorderColor AndAlso Not a.BorderColor.IsEmpty AndAlso mBorder <> BorderStyles.NoBorder Then
                Using p As New Pen(a.BorderColor)
                    e.Graphics.DrawRectangle(p, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
                End Using
            End If
        End Sub

        ''' <summary>
        ''' BeginInit and EndInit do nothing in this stub, so settings made between them take effect
        ''' one by one. DevExpress defers layout and appearance updates until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Private mCaption As String = "", mShow As Boolean = True

        Public Sub New()
            AddHandler Appearance.Change, Sub() AppearanceUse.Apply(Appearance, Me)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' This BorderStyle is only stored and never applied, so the group box keeps its Windows
        ''' Forms frame whatever value is set. In DevExpress, NoBorder removes the group's border.
        ''' </summary>
        Public Property BorderStyle As BorderStyles = BorderStyles.Default

        Public Overrides Property Text As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = If(value, "") : MyBase.Text = If(mShow, mCaption, "")
            End Set
        End Property
        Public Property ShowCaption As Boolean
            Get
                Return mShow
            End Get
            Set(value As Boolean)
                mShow = value : MyBase.Text = If(mShow, mCaption, "")
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' One side of a SplitContainerControl: a panel filling the Windows Forms splitter panel.
    Public Class SplitGroupPanel
        Inherits Panel

        Private ReadOnly mOwner As SplitContainerControl
        Private mBorder As BorderStyles = BorderStyles.Default

        Friend Sub New(owner As SplitContainerControl)
            mOwner = owner
            Dock = DockStyle.Fill
        End Sub

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return mBorder
            End Get
            Set(value As BorderStyles)
                mBorder = value
                MyBase.BorderStyle = If(value = BorderStyles.Default, Windows.Forms.BorderStyle.None, ToWinForms(value))
            End Set
        End Property

        Public Property MinSize As Integer
            Get
                Return If(Me Is mOwner.Panel1, mOwner.Panel1MinSize, mOwner.Panel2MinSize)
            End Get
            Set(value As Integer)
                Try
                    If Me Is mOwner.Panel1 Then mOwner.Panel1MinSize = value Else mOwner.Panel2MinSize = value
                Catch ex As ArgumentException
                End Try
            End Set
        End Property

        ' Hiding a side collapses it in the container.
        Public Shadows Property Visible As Boolean
            Get
                Return MyBase.Visible AndAlso Not If(Me Is mOwner.Panel1, mOwner.Panel1Collapsed, mOwner.Panel2Collapsed)
            End Get
            Set(value As Boolean)
                If Me Is mOwner.Panel1 Then mOwner.Panel1Collapsed = Not value Else mOwner.Panel2Collapsed = Not value
            End Set
        End Property
    End Class

    Public Class SplitContainerControl
        Inherits SplitContainer
        Implements ISupportInitialize

        Private ReadOnly mPanel1, mPanel2 As SplitGroupPanel
        Private mFixed As SplitFixedPanel = SplitFixedPanel.Panel1
        Private mPosition As Integer = -1

        Public Sub New()
            mPanel1 = New SplitGroupPanel(Me) : mPanel2 = New SplitGroupPanel(Me)
            MyBase.Panel1.Controls.Add(mPanel1) : MyBase.Panel2.Controls.Add(mPanel2)
        End Sub

        Public Shadows ReadOnly Property Panel1 As SplitGroupPanel
            Get
                Return mPanel1
            End Get
        End Property
        Public Shadows ReadOnly Property Panel2 As SplitGroupPanel
            Get
                Return mPanel2
            End Get
        End Property

        Public Event SplitterPositionChanged As EventHandler

        ' Side by side (True) or one above the other.
        Public Property Horizontal As Boolean
            Get
                Return Orientation = Orientation.Vertical
            End Get
            Set(value As Boolean)
                Orientation = If(value, Orientation.Vertical, Orientation.Horizontal)
                ApplyPosition()
            End Set
        End Property

        Public Shadows Property FixedPanel As SplitFixedPanel
            Get
                Return mFixed
            End Get
            Set(value As SplitFixedPanel)
                mFixed = value
                MyBase.FixedPanel = If(value = SplitFixedPanel.Panel2, Windows.Forms.FixedPanel.Panel2, If(value = SplitFixedPanel.None, Windows.Forms.FixedPanel.None, Windows.Forms.FixedPanel.Panel1))
                ApplyPosition()
            End Set
        End Property

        Public Property PanelVisibility As SplitPanelVisibility
            Get
                Return If(Panel2Collapsed, SplitPanelVisibility.Panel1, If(Panel1Collapsed, SplitPanelVisibility.Panel2, SplitPanelVisibility.Both))
            End Get
            Set(value As SplitPanelVisibility)
                Panel1Collapsed = (value = SplitPanelVisibility.Panel2)
                Panel2Collapsed = (value = SplitPanelVisibility.Panel1)
            End Set
        End Property

        ' The size of the fixed side (the second one when that is fixed).
        Public Property SplitterPosition As Integer
            Get
                If mFixed = SplitFixedPanel.Panel2 Then Return Extent() - SplitterDistance - SplitterWidth
                Return SplitterDistance
            End Get
            Set(value As Integer)
                mPosition = value
                ApplyPosition()
            End Set
        End Property

        Private Function Extent() As Integer
            Return If(Orientation = Orientation.Vertical, Width, Height)
        End Function

        Private Sub ApplyPosition()
            If mPosition < 0 Then Return
            Dim d = If(mFixed = SplitFixedPanel.Panel2, Extent() - mPosition - SplitterWidth, mPosition)
            If d < Panel1MinSize OrElse d > Extent() - Panel2MinSize - SplitterWidth Then Return
            Try
                SplitterDistance = d
            Catch ex As ArgumentException
            Catch ex As InvalidOperationException
            End Try
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            ApplyPosition()
        End Sub

        Private Sub Moved() Handles Me.SplitterMoved
            If Extent() > 0 Then
                Dim p = SplitterPosition
                If p <> mPosition AndAlso mPosition >= 0 AndAlso Not Capture Then mPosition = p
            End If
            RaiseEvent SplitterPositionChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ApplyPosition()
        End Sub
    End Class

    Public Class SplitterControl
        Inherits Splitter
    End Class

    Public Class XtraScrollableControl
        Inherits Panel

        Public Sub New()
            AutoScroll = True
            AddHandler Appearance.Change, Sub() AppearanceUse.Apply(Appearance, Me)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property AlwaysScrollActiveControlIntoView As Boolean = True

        Protected Overrides Function ScrollToControl(activeControl As Control) As Point
            If AlwaysScrollActiveControlIntoView Then Return MyBase.ScrollToControl(activeControl)
            Return DisplayRectangle.Location
        End Function
    End Class

    Public Class XtraForm
        Inherits Form

        Public Sub New()
            AddHandler Appearance.Change, Sub() AppearanceUse.Apply(Appearance, Me)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        ' A form that is not top-level loads as soon as it is made visible, before it has a parent
        ' (Mono would wait for the parent).
        Protected Overrides Sub SetVisibleCore(value As Boolean)
            MyBase.SetVisibleCore(value)
            If value AndAlso Not TopLevel AndAlso Parent Is Nothing AndAlso Not IsHandleCreated Then CreateControl()
        End Sub

        ' A shown form that stops being top-level stays shown, as in Windows Forms; Mono hides it
        ' (its TopLevel setter sets Visible to the new value), so that it never shows in its parent.
        Public Shadows Property TopLevel As Boolean
            Get
                Return MyBase.TopLevel
            End Get
            Set(value As Boolean)
                Dim shown = Visible
                MyBase.TopLevel = value
                If shown AndAlso Not value Then Visible = True
            End Set
        End Property

        ' Such a form loads once: Mono makes its window again when it is given its parent, and would
        ' raise Load a second time.
        Private mLoaded As Boolean
        Protected Overrides Sub OnLoad(e As EventArgs)
            If mLoaded AndAlso Not TopLevel Then Return
            mLoaded = True
            MyBase.OnLoad(e)
        End Sub
    End Class

    Public Class XtraUserControl
        Inherits UserControl
    End Class

    Public Class PopupContainerControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            Visible = False
            BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
