' Stand-in for Managed DirectX's Direct3D (Microsoft.DirectX.Direct3D): the device, its settings,
' textures and the one adapter. There is no 3D hardware behind it: the device keeps the world,
' view and projection transforms, projects the triangles of every mesh drawn between Clear and
' Present, and Present paints them flat-shaded (vertex colours, far ones first) on the window
' with GDI+. Lighting, blending, depth testing, multisampling and textures are held, not applied.
Imports Microsoft.DirectX

Namespace Microsoft.DirectX.Direct3D

    Public Enum DeviceType
        Hardware = 1
    End Enum

    Public Enum CreateFlags
        HardwareVertexProcessing = &H40
    End Enum

    Public Enum SwapEffect
        Discard = 1
    End Enum

    Public Enum DepthFormat
        D16 = 80
    End Enum

    Public Enum MultiSampleType
        NonMaskable = 1
    End Enum

    Public Enum TransformType
        View = 2
        Projection = 3
        World = 256
    End Enum

    <Flags> Public Enum ClearFlags
        Target = 1
        ZBuffer = 2
    End Enum

    Public Enum ShadeMode
        Gouraud = 2
    End Enum

    Public Enum Blend
        SourceAlpha = 5
        InvSourceAlpha = 6
    End Enum

    Public Enum Compare
        Less = 2
    End Enum

    Public Enum Cull
        CounterClockwise = 3
    End Enum

    Public Enum FillMode
        WireFrame = 2
        Solid = 3
    End Enum

    Public Enum TextureFilter
        Linear = 2
        Anisotropic = 3
    End Enum

    <Flags> Public Enum LockFlags
        None = 0
    End Enum

    <Flags> Public Enum MeshFlags
        Managed = &H220
    End Enum

    <Flags> Public Enum VertexFormats
        Position = 2
        Normal = &H10
        Diffuse = &H40
        Texture1 = &H100
    End Enum

    Public Structure Viewport
        Public X As Integer
        Public Y As Integer
        Public Width As Integer
        Public Height As Integer
        Public MinZ As Single
        Public MaxZ As Single
    End Structure

    Public Structure DisplayMode
        Public Enum PixelFormat
            X8R8G8B8 = 22
        End Enum

        Public Format As PixelFormat
    End Structure

    Public Class AdapterInformation
        Public ReadOnly Property Adapter As Integer
        Public ReadOnly Property CurrentDisplayMode As New DisplayMode With {.Format = DisplayMode.PixelFormat.X8R8G8B8}
    End Class

    Public Class AdapterListCollection
        Public ReadOnly Property [Default] As New AdapterInformation

        Default Public ReadOnly Property Item(ByVal index As Integer) As AdapterInformation
            Get
                If index <> 0 Then Throw New ArgumentOutOfRangeException("index", "There is one adapter.")
                Return [Default]
            End Get
        End Property
    End Class

    ' One adapter: the GDI+ drawing of the stand-in device, which does no multisampling.
    Public NotInheritable Class Manager
        Public Shared ReadOnly Property Adapters As New AdapterListCollection

        ''' <summary>
        ''' Every multisample type is reported as unsupported, whatever the arguments. The real call
        ''' asks the driver and can return True.
        ''' </summary>
        Public Shared Function CheckDeviceMultiSampleType(ByVal adapter As Integer, ByVal deviceType As DeviceType, ByVal surfaceFormat As DisplayMode.PixelFormat, ByVal windowed As Boolean, ByVal multiSampleType As MultiSampleType, ByRef result As Boolean, ByRef qualityLevels As Integer) As Boolean
            result = False
            qualityLevels = 0
            Return False
        End Function
    End Class

    Public NotInheritable Class Geometry
        Public Shared Function DegreeToRadian(ByVal degree As Single) As Single
            Return CSng(degree * Math.PI / 180)
        End Function
    End Class

    Public Class PresentParameters
        Public Property Windowed As Boolean
        Public Property SwapEffect As SwapEffect
        Public Property BackBufferFormat As DisplayMode.PixelFormat
        Public Property BackBufferWidth As Integer
        Public Property BackBufferHeight As Integer
        Public Property BackBufferCount As Integer
        Public Property EnableAutoDepthStencil As Boolean
        Public Property AutoDepthStencilFormat As DepthFormat
        Public Property MultiSample As MultiSampleType
        Public Property MultiSampleQuality As Integer
    End Class

    Public Class Device
        Implements IDisposable

        Private ReadOnly window As Control
        Private ReadOnly triangles As New List(Of Tuple(Of Single, PointF(), Color, Boolean))
        Private clearColour As Color = Color.Black
        Private frame As Bitmap

        ''' <summary>
        ''' This stub has no Reset and never raises this event. The real device raises it after each
        ''' reset.
        ''' </summary>
        Public Event DeviceReset As EventHandler
        Public ReadOnly Property Transform As New Transforms
        Public ReadOnly Property RenderState As New RenderStates
        Public ReadOnly Property DeviceCaps As New Caps
        Private ReadOnly samplers() As Sampler = {New Sampler, New Sampler, New Sampler, New Sampler}

        ''' <summary>
        ''' The adapter, device type, behaviour flags and presentation parameters are all ignored
        ''' here, so none of them is checked. The real constructor builds the device from them and
        ''' throws when it cannot.
        ''' </summary>
        Public Sub New(ByVal adapter As Integer, ByVal deviceType As DeviceType, ByVal renderWindow As Control, ByVal behaviorFlags As CreateFlags, ByVal ParamArray presentationParameters() As PresentParameters)
            window = renderWindow
            AddHandler window.Paint, AddressOf ShowFrame
        End Sub

        Public ReadOnly Property SamplerState(ByVal stage As Integer) As Sampler
            Get
                Return samplers(stage)
            End Get
        End Property

        Public ReadOnly Property Viewport As Viewport
            Get
                Return New Viewport With {.Width = Math.Max(1, window.ClientSize.Width), .Height = Math.Max(1, window.ClientSize.Height), .MaxZ = 1}
            End Get
        End Property

        Public Sub SetTransform(ByVal state As TransformType, ByVal matrix As Matrix)
            Select Case state
                Case TransformType.World : Transform.World = matrix
                Case TransformType.View : Transform.View = matrix
                Case TransformType.Projection : Transform.Projection = matrix
            End Select
        End Sub

        ' Held for the stage; the flat drawing uses vertex colours only.
        Public Sub SetTexture(ByVal stage As Integer, ByVal texture As Texture)
        End Sub

        ''' <summary>
        ''' The zdepth and stencil values and the ZBuffer flag have no effect here, since there is
        ''' no depth buffer. The real call clears the depth buffer too.
        ''' </summary>
        Public Sub Clear(ByVal flags As ClearFlags, ByVal color As Integer, ByVal zdepth As Single, ByVal stencil As Integer)
            If (flags And ClearFlags.Target) <> 0 Then
                clearColour = Drawing.Color.FromArgb(color)
                triangles.Clear()
            End If
        End Sub

        ''' <summary>
        ''' This is empty: no scene state is kept, so a nested or unmatched call goes unnoticed. The
        ''' real device rejects a nested BeginScene.
        ''' </summary>
        Public Sub BeginScene()
        End Sub

        Public Sub EndScene()
        End Sub

        ' Projects a mesh's triangles with the current transforms; those behind the eye are dropped.
        Friend Sub Draw(ByVal mesh As Mesh)
            Dim m As Matrix = Transform.World * Transform.View * Transform.Projection
            Dim vp As Viewport = Viewport
            For t As Integer = 0 To mesh.Indices.Length \ 3 - 1
                Dim pts(2) As PointF, depth As Single = 0, visible As Boolean = True
                Dim a As Integer = 0, r As Integer = 0, g As Integer = 0, b As Integer = 0
                For k As Integer = 0 To 2
                    Dim position As Vector3, colour As Color
                    mesh.GetVertex(mesh.Indices(t * 3 + k), position, colour)
                    If m.W(position) <= 0.0001 Then visible = False : Exit For
                    Dim p As Vector3 = m.Apply(position)
                    pts(k) = New PointF(vp.X + (p.X + 1) / 2 * vp.Width, vp.Y + (1 - p.Y) / 2 * vp.Height)
                    depth += p.Z / 3
                    a += colour.A : r += colour.R : g += colour.G : b += colour.B
                Next
                If visible Then triangles.Add(Tuple.Create(depth, pts, Color.FromArgb(a \ 3, r \ 3, g \ 3, b \ 3), RenderState.FillMode <> FillMode.WireFrame))
            Next
        End Sub

        ' Paints the frame on the window, and keeps it for the window's later repaints.
        Public Sub Present()
            Dim vp As Viewport = Viewport
            Dim bmp As New Bitmap(vp.Width, vp.Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(clearColour)
                For Each tri In triangles.OrderByDescending(Function(x) x.Item1)
                    If tri.Item4 Then g.FillPolygon(New SolidBrush(tri.Item3), tri.Item2)
                    g.DrawPolygon(New Pen(If(tri.Item4, ControlPaint.Dark(tri.Item3), tri.Item3)), tri.Item2)
                Next
            End Using
            If frame IsNot Nothing Then frame.Dispose()
            frame = bmp
            Using g As Graphics = window.CreateGraphics()
                g.DrawImage(frame, 0, 0)
            End Using
        End Sub

        Private Sub ShowFrame(ByVal sender As Object, ByVal e As PaintEventArgs)
            If frame IsNot Nothing Then e.Graphics.DrawImage(frame, 0, 0)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            RemoveHandler window.Paint, AddressOf ShowFrame
            If frame IsNot Nothing Then frame.Dispose()
            frame = Nothing
        End Sub

        Public Class Transforms
            Public Property World As Matrix = Matrix.Identity()
            Public Property View As Matrix = Matrix.Identity()
            Public Property Projection As Matrix = Matrix.Identity()
        End Class

        Public Class RenderStates
            Public Property Lighting As Boolean = True
            Public Property FillMode As FillMode = FillMode.Solid
            Public Property ShadeMode As ShadeMode
            Public Property CullMode As Cull
            Public Property AlphaBlendEnable As Boolean
            Public Property AlphaTestEnable As Boolean
            Public Property SourceBlend As Blend
            Public Property DestinationBlend As Blend
            Public Property AntiAliasedLineEnable As Boolean
            Public Property ZBufferEnable As Boolean
            Public Property ZBufferWriteEnable As Boolean
            Public Property ZBufferFunction As Compare
            Public Property MultiSampleAntiAlias As Boolean
            Public Property MultiSampleMask As Integer = -1
        End Class

        Public Class Sampler
            Public Property MagFilter As TextureFilter
            Public Property MinFilter As TextureFilter
        End Class

        ' GDI+ scales images with linear filtering and has no anisotropic filter.
        Public Class Caps
            Public ReadOnly Property TextureFilterCaps As New FilterCaps
        End Class

        Public Class FilterCaps
            Public ReadOnly Property SupportsMagnifyLinear As Boolean = True
            Public ReadOnly Property SupportsMinifyLinear As Boolean = True
            Public ReadOnly Property SupportsMagnifyAnisotropic As Boolean = False
            Public ReadOnly Property SupportsMinifyAnisotropic As Boolean = False
        End Class
    End Class

    ' A texture is an image in memory; its one surface is drawn on through GDI+.
    Public Class Texture
        Implements IDisposable

        Friend ReadOnly Image As Bitmap

        Friend Sub New(ByVal image As Bitmap)
            Me.Image = image
        End Sub

        ''' <summary>
        ''' The level is ignored, and every call gives a surface on the same single image. A real
        ''' texture has one surface for each mipmap level.
        ''' </summary>
        Public Function GetSurfaceLevel(ByVal level As Integer) As Surface
            Return New Surface(Image)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Image.Dispose()
        End Sub
    End Class

    Public Class Surface
        Implements IDisposable

        Private ReadOnly image As Bitmap

        Friend Sub New(ByVal image As Bitmap)
            Me.image = image
        End Sub

        Public Function GetGraphics() As Graphics
            Return Graphics.FromImage(image)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public NotInheritable Class TextureLoader
        ' Loads any image format GDI+ reads (not TGA or DDS), as a 32-bit image that can be drawn on.
        Public Shared Function FromFile(ByVal device As Device, ByVal srcFile As String) As Texture
            Using source As Image = Image.FromFile(srcFile)
                Return New Texture(New Bitmap(source))
            End Using
        End Function
    End Class
End Namespace
