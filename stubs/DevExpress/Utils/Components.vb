' Stand-in for the DevExpress control library: DevExpress.Utils components (image collection,
' tool-tip controllers, super tips, mouse-event helper).
Namespace DevExpress.Utils

    ' The serialized images of a designer file's image collection; kept as the object it was read as.
    ' Images holds the pictures it carries (none in a stream written before they were kept).
    <Serializable>
    Public Class ImageCollectionStreamer
        <Runtime.Serialization.OptionalField>
        Public Images As Image()
    End Class

    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mImages As New Images

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property ImageSize As Size = New Size(16, 16)
        Private mStream As Object
        Public Property ImageStream As Object
            Get
                Return mStream
            End Get
            Set(value As Object)
                mStream = value
                Dim s = TryCast(value, ImageCollectionStreamer)
                If s IsNot Nothing AndAlso s.Images IsNot Nothing Then mImages.AddRange(s.Images)
            End Set
        End Property

        Public ReadOnly Property Images As Images
            Get
                Return mImages
            End Get
        End Property

        Public Sub Clear()
            mImages.Clear()
        End Sub
        Public Sub AddImage(image As Image)
            mImages.Add(image)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Images
        Inherits List(Of Image)
    End Class

    Public Class ToolTipController
        Inherits Component

        ' The shared tip that controls with a ToolTip text but no controller of their own use.
        Friend Shared ReadOnly DefaultTip As New ToolTip
        Friend ReadOnly Tip As New ToolTip

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Sub SetSuperTip(control As Control, tip As SuperToolTip)
            Me.Tip.SetToolTip(control, If(tip Is Nothing, Nothing, tip.Text))
        End Sub

        ' Shows text as the tip of a control through this controller (or the shared one).
        Friend Shared Sub Show(controller As ToolTipController, control As Control, text As String, Optional title As String = Nothing)
            Dim t = If(controller Is Nothing, DefaultTip, controller.Tip)
            t.SetToolTip(control, If(String.IsNullOrEmpty(title), text, title & vbCrLf & text))
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class DefaultToolTipController
        Inherits Component

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

    Public Class ToolTipItem
        Public Property Text As String
        Public Property Image As Image
    End Class

    Public Class SuperToolTipSetupArgs
        Public ReadOnly Property Contents As New ToolTipItem
    End Class

    Public Class SuperToolTip
        Private mText As String, mImage As Image

        Public Sub Setup(args As SuperToolTipSetupArgs)
            mText = args.Contents.Text : mImage = args.Contents.Image
        End Sub

        Friend ReadOnly Property Text As String
            Get
                Return mText
            End Get
        End Property
        Friend ReadOnly Property Image As Image
            Get
                Return mImage
            End Get
        End Property
    End Class

    ' Mouse event arguments with a Handled flag that stops the control's own handling.
    Public Class DXMouseEventArgs
        Inherits MouseEventArgs

        Public Sub New(e As MouseEventArgs)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
        End Sub

        Public Property Handled As Boolean

        Public Shared Function GetMouseArgs(e As MouseEventArgs) As DXMouseEventArgs
            Return If(TryCast(e, DXMouseEventArgs), New DXMouseEventArgs(e))
        End Function
    End Class

End Namespace
