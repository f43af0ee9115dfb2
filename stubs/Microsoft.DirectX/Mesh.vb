' Stand-in for Managed DirectX's meshes and vertex types (Microsoft.DirectX.Direct3D.Mesh,
' CustomVertex): a mesh is an array of vertices of its format and a list of 16-bit triangle
' indices. Box builds a real box, Intersect does a real ray test, DrawSubset hands the triangles
' to the device. Text meshes are boxes of the text's size; .x files cannot be read.
Imports Microsoft.DirectX

Namespace Microsoft.DirectX.Direct3D

    Public Class CustomVertex
        Public Structure PositionNormal
            Public Const Format As VertexFormats = VertexFormats.Position Or VertexFormats.Normal
            Public X, Y, Z, Nx, Ny, Nz As Single
        End Structure

        Public Structure PositionNormalColored
            Public Const Format As VertexFormats = VertexFormats.Position Or VertexFormats.Normal Or VertexFormats.Diffuse
            Public X, Y, Z, Nx, Ny, Nz As Single
            Public Color As Integer
        End Structure

        Public Structure PositionColoredTextured
            Public Const Format As VertexFormats = VertexFormats.Position Or VertexFormats.Diffuse Or VertexFormats.Texture1
            Public X, Y, Z As Single
            Public Color As Integer
            Public Tu, Tv As Single
        End Structure
    End Class

    Public Structure ExtendedMaterial
        Public TextureFilename As String
    End Structure

    ''' <summary>
    ''' Only Dist exists here. The real structure also gives the face index and the U and V
    ''' barycentric coordinates of the hit.
    ''' </summary>
    Public Structure IntersectInformation
        Public Dist As Single
    End Structure

    Public Class VertexBuffer
        Private ReadOnly mesh As Mesh

        Friend Sub New(ByVal owner As Mesh)
            mesh = owner
        End Sub

        ' Gives the vertex array itself, so values set in it are the mesh's.
        Public Function Lock(ByVal offsetToLock As Integer, ByVal typeVertex As Type, ByVal flags As LockFlags, ByVal ParamArray ranks() As Integer) As Array
            ' The offset, flags and ranks are ignored, so the whole array comes back starting at
            ' the first vertex. A real lock at an offset begins at that offset.
            If typeVertex IsNot mesh.Vertices.GetType().GetElementType() Then Throw New ArgumentException("The mesh's vertices are " & mesh.Vertices.GetType().GetElementType().Name & ".")
            Return mesh.Vertices
        End Function

        Public Sub Unlock()
        End Sub
    End Class

    Public Class IndexBuffer
        Private ReadOnly mesh As Mesh

        Friend Sub New(ByVal owner As Mesh)
            mesh = owner
        End Sub

        Public Sub SetData(ByVal data As Object, ByVal lockAtOffset As Integer, ByVal flags As LockFlags)
            Dim source As Array = CType(data, Array)
            Array.Copy(source, 0, mesh.Indices, lockAtOffset, Math.Min(source.Length, mesh.Indices.Length - lockAtOffset))
        End Sub
    End Class

    Public Class Mesh
        Implements IDisposable

        Friend Vertices As Array
        Friend Indices() As Short
        Public ReadOnly Property Device As Device
        Public ReadOnly Property VertexBuffer As VertexBuffer
        Public ReadOnly Property IndexBuffer As IndexBuffer

        ''' <summary>
        ''' The options are ignored, and any format other than the two tested gives PositionNormal
        ''' vertices. The real constructor builds the vertex layout from the format it is given.
        ''' </summary>
        Public Sub New(ByVal numFaces As Integer, ByVal numVertices As Integer, ByVal options As MeshFlags, ByVal vertexFormat As VertexFormats, ByVal device As Device)
            Dim kind As Type = GetType(CustomVertex.PositionNormal)
            If vertexFormat = CustomVertex.PositionNormalColored.Format Then kind = GetType(CustomVertex.PositionNormalColored)
            If vertexFormat = CustomVertex.PositionColoredTextured.Format Then kind = GetType(CustomVertex.PositionColoredTextured)
            Vertices = Array.CreateInstance(kind, numVertices)
            ReDim Indices(numFaces * 3 - 1)
            _Device = device
            _VertexBuffer = New VertexBuffer(Me)
            _IndexBuffer = New IndexBuffer(Me)
        End Sub

        Public ReadOnly Property NumberFaces As Integer
            Get
                Return Indices.Length \ 3
            End Get
        End Property

        Public ReadOnly Property NumberVertices As Integer
            Get
                Return Vertices.Length
            End Get
        End Property

        Public Function LockIndexBuffer(ByVal typeIndex As Type, ByVal flags As LockFlags, ByVal ParamArray ranks() As Integer) As Array
            Return Indices
        End Function

        ' LockIndexBuffer gives the index array itself, so there is nothing to hand back.
        Public Sub UnlockIndexBuffer()
        End Sub

        ''' <summary>
        ''' The attribute ID is ignored and every triangle is drawn. The real call draws only the
        ''' faces of that subset.
        ''' </summary>
        Public Sub DrawSubset(ByVal attributeID As Integer)
            Device.Draw(Me)
        End Sub

        ' A box centred on the origin: four vertices a face, two triangles a face.
        Public Shared Function Box(ByVal device As Device, ByVal width As Single, ByVal height As Single, ByVal depth As Single) As Mesh
            Dim mesh As New Mesh(12, 24, MeshFlags.Managed, CustomVertex.PositionNormal.Format, device)
            Dim half() As Single = {width / 2, height / 2, depth / 2}
            Dim v As Integer = 0
            For axis As Integer = 0 To 2
                For Each sign As Integer In {-1, 1}
                    Dim u As Integer = (axis + 1) Mod 3, w As Integer = (axis + 2) Mod 3
                    For Each corner As Integer() In {New Integer() {-1, -1}, New Integer() {-1, 1}, New Integer() {1, 1}, New Integer() {1, -1}}
                        Dim p(2), n(2) As Single
                        p(axis) = sign * half(axis) : p(u) = corner(0) * half(u) : p(w) = corner(1) * half(w)
                        n(axis) = sign
                        mesh.Vertices.SetValue(New CustomVertex.PositionNormal With {.X = p(0), .Y = p(1), .Z = p(2), .Nx = n(0), .Ny = n(1), .Nz = n(2)}, v)
                        v += 1
                    Next
                    Dim f As Integer = v - 4
                    Array.Copy(New Short() {CShort(f), CShort(f + 1), CShort(f + 2), CShort(f), CShort(f + 2), CShort(f + 3)}, 0, mesh.Indices, (f \ 4) * 6, 6)
                Next
            Next
            Return mesh
        End Function

        ' A block as wide and high as the text in the font (one unit an em), extrusion deep.
        Public Shared Function TextFromFont(ByVal device As Device, ByVal font As Font, ByVal text As String, ByVal deviation As Single, ByVal extrusion As Single) As Mesh
            Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
                Dim size As SizeF = g.MeasureString(text, font)
                Return Box(device, size.Width / font.Height, size.Height / font.Height, extrusion)
            End Using
        End Function

        Public Shared Function FromFile(ByVal filename As String, ByVal options As MeshFlags, ByVal device As Device, ByRef materials() As ExtendedMaterial) As Mesh
            Throw New NotSupportedException("The DirectX stand-in cannot read .x mesh files: " & filename)
        End Function

        ' Ray against every triangle (Moller-Trumbore); Dist is the nearest hit in units of rayDirection.
        Public Function Intersect(ByVal rayPos As Vector3, ByVal rayDirection As Vector3, ByRef closestHit As IntersectInformation) As Boolean
            Dim best As Single = Single.MaxValue
            For t As Integer = 0 To Indices.Length \ 3 - 1
                Dim p0, p1, p2 As Vector3, c As Color
                GetVertex(Indices(t * 3), p0, c) : GetVertex(Indices(t * 3 + 1), p1, c) : GetVertex(Indices(t * 3 + 2), p2, c)
                Dim e1 As Vector3 = p1 - p0, e2 As Vector3 = p2 - p0
                Dim h As Vector3 = Vector3.Cross(rayDirection, e2)
                Dim det As Single = Vector3.Dot(e1, h)
                If Math.Abs(det) < 0.0000001 Then Continue For
                Dim s As Vector3 = rayPos - p0
                Dim u As Single = Vector3.Dot(s, h) / det
                Dim q As Vector3 = Vector3.Cross(s, e1)
                Dim v As Single = Vector3.Dot(rayDirection, q) / det
                Dim dist As Single = Vector3.Dot(e2, q) / det
                If u >= 0 AndAlso v >= 0 AndAlso u + v <= 1 AndAlso dist >= 0 AndAlso dist < best Then best = dist
            Next
            If best = Single.MaxValue Then Return False
            closestHit.Dist = best
            Return True
        End Function

        Friend Sub GetVertex(ByVal index As Integer, ByRef position As Vector3, ByRef colour As Color)
            Dim item As Object = Vertices.GetValue(index)
            colour = Color.Gray
            If TypeOf item Is CustomVertex.PositionNormalColored Then
                Dim x As CustomVertex.PositionNormalColored = CType(item, CustomVertex.PositionNormalColored)
                position = New Vector3(x.X, x.Y, x.Z) : colour = Color.FromArgb(x.Color)
            ElseIf TypeOf item Is CustomVertex.PositionColoredTextured Then
                Dim x As CustomVertex.PositionColoredTextured = CType(item, CustomVertex.PositionColoredTextured)
                position = New Vector3(x.X, x.Y, x.Z) : colour = Color.FromArgb(x.Color)
            Else
                Dim x As CustomVertex.PositionNormal = CType(item, CustomVertex.PositionNormal)
                position = New Vector3(x.X, x.Y, x.Z)
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
