' Keeps a view matrix and a projection matrix for one Direct3D device and pushes each one to that
' device whenever it is rebuilt. The constructor stores the device and then seeds every setting,
' so both matrices exist before any caller reads them. After that, the position, direction and up
' setters rebuild only the view. The field of view, aspect ratio and near and far plane setters
' rebuild only the projection.
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D

Partial Public Class Camera

    ''' <summary>
    ''' Shared by both update methods: each rebuild calls SetTransform on this device at once, so
    ''' the camera changes device state immediately.
    ''' </summary>
    Private _device As Device
    Private _viewMatrix As Matrix
    Private _projectionMatrix As Matrix
    Private _position As Vector3
    Private _direction As Vector3
    Private _upDirection As Vector3
    Private _fieldOfView As Single
    Private _aspectRatio As Single
    Private _nearPlane As Single
    Private _farPlane As Single

    Public Sub New(ByVal Device As Device)

        ' Checked before Initialize runs, because Initialize reads the device's viewport to get
        ' the aspect ratio.
        If Device Is Nothing Then Throw New Exception("Device must not be null")

        _device = Device

        Initialize()

    End Sub

    ''' <summary>
    ''' Starting values until the caller sets its own: at the origin looking along Z with Y up, a
    ''' quarter-pi field of view at the device window's aspect ratio, clipping from 1 to 5000.
    ''' </summary>
    Private Sub Initialize()
        _direction = New Vector3(0.0F, 0.0F, 1.0F)
        _upDirection = New Vector3(0.0F, 1.0F, 0.0F)
        _fieldOfView = CSng(System.Math.PI / 4)
        ' VB's "/" returns a Double even for integer sizes, so nothing is truncated: an 800 by 600
        ' viewport gives 1.333. A zero height would give infinity.
        _aspectRatio = CSng(_device.Viewport.Width / _device.Viewport.Height)
        _nearPlane = 1.0F
        _farPlane = 5000.0F
        UpdateView()
        UpdateProjection()
    End Sub

    Public ReadOnly Property Device() As Device
        Get
            Return _device
        End Get
    End Property

    Public ReadOnly Property View() As Matrix
        Get
            Return _viewMatrix
        End Get
    End Property

    Public ReadOnly Property Projection() As Matrix
        Get
            Return _projectionMatrix
        End Get
    End Property

    ''' <summary>
    ''' Each projection setter rebuilds and re-sends the matrix on its own, so setting all four in a
    ''' row builds it four times.
    ''' </summary>
    Public Property FieldOfView() As Single
        Get
            Return _fieldOfView
        End Get
        Set(ByVal Value As Single)
            _fieldOfView = Value
            Call UpdateProjection()
        End Set
    End Property

    Public Property AspectRatio() As Single
        Get
            Return _aspectRatio
        End Get
        Set(ByVal Value As Single)
            _aspectRatio = Value
            Call UpdateProjection()
        End Set
    End Property

    Public Property NearPlane() As Single
        Get
            Return _nearPlane
        End Get
        Set(ByVal Value As Single)
            _nearPlane = Value
            Call UpdateProjection()
        End Set
    End Property

    Public Property FarPlane() As Single
        Get
            Return _farPlane
        End Get
        Set(ByVal Value As Single)
            _farPlane = Value
            Call UpdateProjection()
        End Set
    End Property

    ''' <summary>
    ''' Each view setter rebuilds and re-sends the view matrix right away.
    ''' </summary>
    Public Property Position() As Vector3
        Get
            Return _position
        End Get
        Set(ByVal Value As Vector3)
            _position = Value
            Call UpdateView()
        End Set
    End Property

    Public Property Direction() As Vector3
        Get
            Return _direction
        End Get
        Set(ByVal Value As Vector3)
            _direction = Value
            Call UpdateView()
        End Set
    End Property

    Public Property UpDirection() As Vector3
        Get
            Return _upDirection
        End Get
        Set(ByVal Value As Vector3)
            _upDirection = Value
            Call UpdateView()
        End Set
    End Property

    Public Sub UpdateView()

        ' Builds a left-handed view from the three stored vectors. The vectors are used as set,
        ' without normalising.
        _viewMatrix = Matrix.LookAtLH(_position, _direction, _upDirection)
        _device.SetTransform(TransformType.View, _viewMatrix)

    End Sub

    Public Sub UpdateProjection()
        ' Builds a left-handed perspective from the current fields. The values are not checked, so
        ' a near plane at or past the far plane goes straight to the device.
        _projectionMatrix = Matrix.PerspectiveFovLH(_fieldOfView, _aspectRatio, _nearPlane, _farPlane)
        _device.SetTransform(TransformType.Projection, _projectionMatrix)
    End Sub

End Class
