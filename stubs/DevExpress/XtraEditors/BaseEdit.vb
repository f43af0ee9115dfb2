' Stand-in for the DevExpress control library: DevExpress.XtraEditors.BaseEdit, the editor every
' other one builds on. It hosts the nearest Windows Forms control (Inner), hands its input events
' on as its own, and keeps EditValue, raising EditValueChanging/EditValueChanged when it changes.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Class BaseEdit
        Inherits Control

        Private ReadOnly mProps As RepositoryItem
        Private mValue As Object
        Private mBack, mFore As Color
        ' True while the stand-in itself writes to Inner, so that Inner's change events are not taken as input.
        Friend Updating As Boolean
        Friend ReadOnly Inner As Control
        ' A repository item that the editor being made is to use instead of a new one of its own.
        Friend Shared Pending As RepositoryItem

        Public Sub New()
            Dim given = Pending
            Pending = Nothing
            Inner = CreateInner()
            mProps = If(given, CreateProperties())
            mProps.OwnerEdit = Me
            Inner.Dock = DockStyle.Fill
            Controls.Add(Inner)
            AddHandler Inner.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler Inner.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler Inner.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler Inner.Click, Sub(s, e) OnClick(e)
            AddHandler Inner.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler Inner.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler Inner.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler Inner.MouseMove, Sub(s, e) OnMouseMove(e)
            AddHandler Inner.MouseEnter, Sub(s, e) OnMouseEnter(e)
            AddHandler Inner.MouseLeave, Sub(s, e) OnMouseLeave(e)
            AddHandler Inner.MouseHover, Sub(s, e) OnMouseHover(e)
            AddHandler Inner.GotFocus, Sub(s, e) MyBase.OnGotFocus(e)
            AddHandler Inner.LostFocus, Sub(s, e) MyBase.OnLostFocus(e)
            AddHandler Inner.DragEnter, Sub(s, e) OnDragEnter(e)
            AddHandler Inner.DragOver, Sub(s, e) OnDragOver(e)
            AddHandler Inner.DragDrop, Sub(s, e) OnDragDrop(e)
            AddHandler Inner.DragLeave, Sub(s, e) OnDragLeave(e)
            AddHandler Inner.Paint, Sub(s, e) OnPaint(e)
            AddHandler Inner.TextChanged, Sub(s, e) InnerTextChanged()
            Size = New Size(100, 20)
            SetStyle(ControlStyles.Selectable, False)
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            If given IsNot Nothing Then ApplyProperties()
        End Sub

        ' The Windows Forms control this editor shows, and the settings object it owns.
        Protected Overridable Function CreateInner() As Control
            Return New Mask.TextBoxMaskBox
        End Function
        Protected Overridable Function CreateProperties() As RepositoryItem
            Return New RepositoryItem
        End Function

        Public ReadOnly Property Properties As RepositoryItem
            Get
                Return mProps
            End Get
        End Property

        Public Property MenuManager As Object
        Public Property ToolTip As String
        Public Property ToolTipTitle As String
        Public Property ToolTipController As ToolTipController

        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler

        Public Overridable Property EditValue As Object
            Get
                Return mValue
            End Get
            Set(value As Object)
                SetEditValue(value, True)
            End Set
        End Property

        ' Stores a new value: asks EditValueChanging, shows it (when show is set) and raises EditValueChanged.
        Friend Function SetEditValue(value As Object, show As Boolean) As Boolean
            If Object.Equals(mValue, value) Then
                If show Then ShowValue()
                Return True
            End If
            ' While the designer initialises the settings, the value is taken without events.
            If mProps.Initializing Then
                mValue = value
                If show Then ShowValue()
                Return True
            End If
            Dim ce As New ChangingEventArgs(mValue, value)
            RaiseEvent EditValueChanging(Me, ce)
            mProps.RaiseEditValueChanging(Me, ce)
            If ce.Cancel Then ShowValue() : Return False
            mValue = ce.NewValue
            If show Then ShowValue()
            OnEditValueChanged()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            mProps.RaiseEditValueChanged(Me, EventArgs.Empty)
            OnEditValueChangedRaised()
            Return True
        End Function

        ' Called after the value changed, before EditValueChanged is raised.
        Protected Overridable Sub OnEditValueChanged()
        End Sub

        ' Called after EditValueChanged is raised.
        Protected Overridable Sub OnEditValueChangedRaised()
        End Sub

        ' Writes the value into Inner.
        Friend Sub ShowValue()
            Dim was = Updating
            Updating = True
            Try
                WriteValue(mValue)
            Finally
                Updating = was
            End Try
        End Sub
        Protected Overridable Sub WriteValue(value As Object)
            Inner.Text = DisplayText(value)
        End Sub

        ' The value as text, by the display format.
        Friend Overridable Function DisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Return mProps.DisplayFormat.Format(value)
        End Function

        ' The user changed Inner's text.
        Protected Overridable Sub InnerTextChanged()
            If Not Updating Then SetEditValue(Inner.Text, False)
            OnTextChanged(EventArgs.Empty)
        End Sub

        Public Overrides Property Text As String
            Get
                Return If(Inner Is Nothing, MyBase.Text, Inner.Text)
            End Get
            Set(value As String)
                If Inner Is Nothing Then MyBase.Text = value Else EditValue = value
            End Set
        End Property

        ' Shows the settings again (called when a setting changes).
        Friend Overridable Sub ApplyProperties()
            Dim a = mProps.Appearance
            If a.Options.UseFont AndAlso a.FontIfSet IsNot Nothing Then Font = a.FontIfSet
            If a.Options.UseBackColor AndAlso Not a.BackColor.IsEmpty Then SetInnerBack(a.BackColor) Else If Not mBack.IsEmpty Then SetInnerBack(mBack)
            If a.Options.UseForeColor AndAlso Not a.ForeColor.IsEmpty Then Inner.ForeColor = a.ForeColor Else If Not mFore.IsEmpty Then Inner.ForeColor = mFore
        End Sub

        Public Overrides Property BackColor As Color
            Get
                Return If(mBack.IsEmpty, MyBase.BackColor, mBack)
            End Get
            Set(value As Color)
                mBack = value : MyBase.BackColor = value : SetInnerBack(value)
            End Set
        End Property
        ' Of the controls an editor hosts only a check box, panel or picture box can be transparent: the
        ' others keep their own colour and the editor shows the parent's.
        Private Sub SetInnerBack(c As Color)
            If c.A = 255 OrElse TypeOf Inner Is CheckBox OrElse TypeOf Inner Is Panel OrElse TypeOf Inner Is PictureBox Then Inner.BackColor = c
        End Sub
        Friend ReadOnly Property BackColorSet As Boolean
            Get
                Return Not mBack.IsEmpty
            End Get
        End Property
        Public Overrides Property ForeColor As Color
            Get
                Return If(mFore.IsEmpty, MyBase.ForeColor, mFore)
            End Get
            Set(value As Color)
                mFore = value : MyBase.ForeColor = value : Inner.ForeColor = value
            End Set
        End Property
        Public Overrides Property AllowDrop As Boolean
            Get
                Return MyBase.AllowDrop
            End Get
            Set(value As Boolean)
                MyBase.AllowDrop = value : Inner.AllowDrop = value
            End Set
        End Property
        Public Overrides Property ContextMenu As ContextMenu
            Get
                Return Inner.ContextMenu
            End Get
            Set(value As ContextMenu)
                Inner.ContextMenu = value
            End Set
        End Property

        ' Focus goes to Inner (the editor itself is skipped when tabbing).
        Protected Overrides Sub OnGotFocus(e As EventArgs)
            If Inner.CanFocus Then Inner.Focus() Else MyBase.OnGotFocus(e)
        End Sub
        Protected Overrides Sub [Select](directed As Boolean, forward As Boolean)
            Inner.Select()
        End Sub
        Protected Overrides Sub OnInvalidated(e As InvalidateEventArgs)
            MyBase.OnInvalidated(e)
            Inner.Invalidate()
        End Sub
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e) : mProps.RaiseKeyDown(Me, e)
        End Sub
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e) : mProps.RaiseKeyPress(Me, e)
        End Sub
        Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
            MyBase.OnKeyUp(e) : mProps.RaiseKeyUp(Me, e)
        End Sub
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e) : mProps.RaiseMouseDown(Me, e)
        End Sub
        Protected Overrides Sub OnMouseHover(e As EventArgs)
            MyBase.OnMouseHover(e)
            If Not String.IsNullOrEmpty(ToolTip) Then Utils.ToolTipController.Show(ToolTipController, Inner, ToolTip, ToolTipTitle)
        End Sub
    End Class

End Namespace
