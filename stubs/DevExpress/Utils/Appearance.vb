' Stand-in for the DevExpress control library: DevExpress.Utils appearance types (colours, font and
' text layout that a control or view keeps; the stand-in controls apply the simple parts).
Imports System.Drawing.Drawing2D

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Enum Trimming
        [Default]
        None
        Character
        Word
        EllipsisCharacter
        EllipsisWord
        EllipsisPath
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Enum EditorShowMode
        [Default]
        MouseDown
        MouseUp
        Click
        MouseDownFocused
    End Enum

    Public Class TextOptions
        Friend Owner As AppearanceObject
        Private mH As HorzAlignment, mV As VertAlignment, mW As WordWrap, mT As Trimming
        Public Property HAlignment As HorzAlignment
            Get
                Return mH
            End Get
            Set(value As HorzAlignment)
                mH = value : If Owner IsNot Nothing Then Owner.Changed()
            End Set
        End Property
        Public Property VAlignment As VertAlignment
            Get
                Return mV
            End Get
            Set(value As VertAlignment)
                mV = value : If Owner IsNot Nothing Then Owner.Changed()
            End Set
        End Property
        Public Property WordWrap As WordWrap
            Get
                Return mW
            End Get
            Set(value As WordWrap)
                mW = value : If Owner IsNot Nothing Then Owner.Changed()
            End Set
        End Property
        Public Property Trimming As Trimming
            Get
                Return mT
            End Get
            Set(value As Trimming)
                mT = value : If Owner IsNot Nothing Then Owner.Changed()
            End Set
        End Property

        ' The Windows Forms alignment these options stand for (top-left when left at Default).
        Friend Function ContentAlignment(Optional defH As HorzAlignment = HorzAlignment.Near, Optional defV As VertAlignment = VertAlignment.Center) As ContentAlignment
            Dim h = If(mH = HorzAlignment.Default, defH, mH), v = If(mV = VertAlignment.Default, defV, mV)
            Dim row = If(v = VertAlignment.Top, 0, If(v = VertAlignment.Bottom, 2, 1))
            Dim col = If(h = HorzAlignment.Center, 1, If(h = HorzAlignment.Far, 2, 0))
            Return CType(1 << (row * 4 + col), ContentAlignment)
        End Function

        Friend Function HorizontalAlignment() As HorizontalAlignment
            Return If(mH = HorzAlignment.Far, Windows.Forms.HorizontalAlignment.Right, If(mH = HorzAlignment.Center, Windows.Forms.HorizontalAlignment.Center, Windows.Forms.HorizontalAlignment.Left))
        End Function
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseTextOptions As Boolean
        Public Property UseImage As Boolean
    End Class

    Public Class AppearanceObject
        Private mBack, mBack2, mFore, mBorder As Color
        Private mFont As Font
        Private mImage As Image
        Private ReadOnly mText As New TextOptions
        Private ReadOnly mOptions As New AppearanceOptions
        ' Raised when a value that the owning control shows changes.
        Friend Event Change As EventHandler

        Public Sub New()
            mText.Owner = Me
        End Sub

        Friend Sub Changed()
            RaiseEvent Change(Me, EventArgs.Empty)
        End Sub

        Public Property BackColor As Color
            Get
                Return mBack
            End Get
            Set(value As Color)
                mBack = value : mOptions.UseBackColor = Not value.IsEmpty : Changed()
            End Set
        End Property
        Public Property BackColor2 As Color
            Get
                Return mBack2
            End Get
            Set(value As Color)
                mBack2 = value : Changed()
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return mFore
            End Get
            Set(value As Color)
                mFore = value : mOptions.UseForeColor = Not value.IsEmpty : Changed()
            End Set
        End Property
        Public Property BorderColor As Color
            Get
                Return mBorder
            End Get
            Set(value As Color)
                mBorder = value : Changed()
            End Set
        End Property
        Public Property Font As Font
            Get
                Return If(mFont, Control.DefaultFont)
            End Get
            Set(value As Font)
                mFont = value : mOptions.UseFont = value IsNot Nothing : Changed()
            End Set
        End Property
        Public Property Image As Image
            Get
                Return mImage
            End Get
            Set(value As Image)
                mImage = value : Changed()
            End Set
        End Property
        Public Property GradientMode As LinearGradientMode
        Public Property ImageList As Object
        Public ReadOnly Property TextOptions As TextOptions
            Get
                Return mText
            End Get
        End Property
        Public ReadOnly Property Options As AppearanceOptions
            Get
                Return mOptions
            End Get
        End Property

        ' Text layout as these options ask, for drawing.
        Public Function GetStringFormat() As StringFormat
            Dim f As New StringFormat
            Dim ha = mText.HAlignment, va = mText.VAlignment
            f.Alignment = If(ha = HorzAlignment.Center, StringAlignment.Center, If(ha = HorzAlignment.Far, StringAlignment.Far, StringAlignment.Near))
            f.LineAlignment = If(va = VertAlignment.Top, StringAlignment.Near, If(va = VertAlignment.Bottom, StringAlignment.Far, StringAlignment.Center))
            If mText.WordWrap = WordWrap.NoWrap Then f.FormatFlags = StringFormatFlags.NoWrap
            ' Only EllipsisCharacter trimming reaches the StringFormat here. The other Trimming
            ' values leave its default, and any WordWrap but NoWrap wraps. DevExpress instead
            ' turns each Trimming value into the matching StringTrimming.
            If mText.Trimming = Trimming.EllipsisCharacter Then f.Trimming = StringTrimming.EllipsisCharacter
            Return f
        End Function

        Public Sub DrawString(cache As Drawing.GraphicsCache, s As String, bounds As Rectangle)
            Using b As New SolidBrush(If(mFore.IsEmpty, SystemColors.ControlText, mFore)), f = GetStringFormat()
                cache.Graphics.DrawString(s, Font, b, bounds, f)
            End Using
        End Sub

        ' A brush of the back colour.
        Public Function GetBackBrush(cache As Drawing.GraphicsCache) As Brush
            Return cache.Keep(New SolidBrush(If(mBack.IsEmpty, SystemColors.Window, mBack)))
        End Function

        ' The font set on this appearance, or Nothing.
        Friend ReadOnly Property FontIfSet As Font
            Get
                Return mFont
            End Get
        End Property
    End Class

    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""

        ' The value written the way FormatType and FormatString ask.
        Friend Function Format(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If FormatType <> FormatType.None AndAlso FormatString <> "" AndAlso TypeOf value Is IFormattable Then
                Dim f = FormatString
                If f.Contains("{") Then Return String.Format(f, value)
                Return DirectCast(value, IFormattable).ToString(f, Nothing)
            End If
            Return value.ToString()
        End Function
    End Class

End Namespace
