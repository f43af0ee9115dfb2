' Stand-in for Managed DirectX's maths types (Microsoft.DirectX.Vector3 and Matrix): real vector
' and 4x4 matrix arithmetic in Direct3D's conventions (row vectors, left-handed coordinates).
Namespace Microsoft.DirectX

    Public Structure Vector3
        Public X As Single
        Public Y As Single
        Public Z As Single

        Public Sub New(ByVal valueX As Single, ByVal valueY As Single, ByVal valueZ As Single)
            X = valueX : Y = valueY : Z = valueZ
        End Sub

        Public Shared Operator +(ByVal a As Vector3, ByVal b As Vector3) As Vector3
            Return New Vector3(a.X + b.X, a.Y + b.Y, a.Z + b.Z)
        End Operator

        Public Shared Operator -(ByVal a As Vector3, ByVal b As Vector3) As Vector3
            Return New Vector3(a.X - b.X, a.Y - b.Y, a.Z - b.Z)
        End Operator

        Public Shared Operator *(ByVal a As Vector3, ByVal scale As Single) As Vector3
            Return New Vector3(a.X * scale, a.Y * scale, a.Z * scale)
        End Operator

        Public Shared Function Subtract(ByVal left As Vector3, ByVal right As Vector3) As Vector3
            Return left - right
        End Function

        Public Sub Subtract(ByVal source As Vector3)
            X -= source.X : Y -= source.Y : Z -= source.Z
        End Sub

        ' Turns screen coordinates (pixels, depth 0..1) back into the object space of world.
        Public Sub Unproject(ByVal viewport As Direct3D.Viewport, ByVal projection As Matrix, ByVal view As Matrix, ByVal world As Matrix)
            Dim ndc As New Vector3((X - viewport.X) / viewport.Width * 2 - 1, 1 - (Y - viewport.Y) / viewport.Height * 2, (Z - viewport.MinZ) / (viewport.MaxZ - viewport.MinZ))
            Dim r As Vector3 = Matrix.Invert(world * view * projection).Apply(ndc)
            X = r.X : Y = r.Y : Z = r.Z
        End Sub

        ''' <summary>
        ''' Dot, Cross and Normalize are Friend here. The real Vector3 has them as public shared
        ''' methods.
        ''' </summary>
        Friend Shared Function Dot(ByVal a As Vector3, ByVal b As Vector3) As Single
            Return a.X * b.X + a.Y * b.Y + a.Z * b.Z
        End Function

        Friend Shared Function Cross(ByVal a As Vector3, ByVal b As Vector3) As Vector3
            Return New Vector3(a.Y * b.Z - a.Z * b.Y, a.Z * b.X - a.X * b.Z, a.X * b.Y - a.Y * b.X)
        End Function

        Friend Shared Function Normalize(ByVal a As Vector3) As Vector3
            Dim length As Single = CSng(Math.Sqrt(Dot(a, a)))
            Return If(length = 0, a, a * (1 / length))
        End Function
    End Structure

    Public Structure Matrix
        ''' <summary>
        ''' The elements are private here. The real structure exposes them as the public fields M11
        ''' to M44.
        ''' </summary>
        Private m() As Single ' 16 values by rows; Nothing is the zero matrix

        Friend Function Item(ByVal row As Integer, ByVal col As Integer) As Single
            Return If(m Is Nothing, 0, m(row * 4 + col))
        End Function

        Private Shared Function Make(ByVal ParamArray values() As Single) As Matrix
            Return New Matrix With {.m = values}
        End Function

        ''' <summary>
        ''' This is a Friend method here, so code outside this assembly cannot use it. The real
        ''' library has a public shared Identity property.
        ''' </summary>
        Friend Shared Function Identity() As Matrix
            Return Make(1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1)
        End Function

        Public Shared Operator *(ByVal a As Matrix, ByVal b As Matrix) As Matrix
            Dim r(15) As Single
            For i As Integer = 0 To 3
                For j As Integer = 0 To 3
                    For k As Integer = 0 To 3
                        r(i * 4 + j) += a.Item(i, k) * b.Item(k, j)
                    Next
                Next
            Next
            Return New Matrix With {.m = r}
        End Operator

        Public Shared Function Translation(ByVal offsetX As Single, ByVal offsetY As Single, ByVal offsetZ As Single) As Matrix
            Return Make(1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1, 0, offsetX, offsetY, offsetZ, 1)
        End Function

        ' Roll about Z, then pitch about X, then yaw about Y.
        Public Shared Function RotationYawPitchRoll(ByVal yaw As Single, ByVal pitch As Single, ByVal roll As Single) As Matrix
            Dim cy As Single = CSng(Math.Cos(yaw)), sy As Single = CSng(Math.Sin(yaw))
            Dim cp As Single = CSng(Math.Cos(pitch)), sp As Single = CSng(Math.Sin(pitch))
            Dim cr As Single = CSng(Math.Cos(roll)), sr As Single = CSng(Math.Sin(roll))
            Return Make(cr, sr, 0, 0, -sr, cr, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1) *
                   Make(1, 0, 0, 0, 0, cp, sp, 0, 0, -sp, cp, 0, 0, 0, 0, 1) *
                   Make(cy, 0, -sy, 0, 0, 1, 0, 0, sy, 0, cy, 0, 0, 0, 0, 1)
        End Function

        Public Shared Function PerspectiveFovLH(ByVal fieldOfViewY As Single, ByVal aspectRatio As Single, ByVal znearPlane As Single, ByVal zfarPlane As Single) As Matrix
            Dim ys As Single = CSng(1 / Math.Tan(fieldOfViewY / 2)), q As Single = zfarPlane / (zfarPlane - znearPlane)
            Return Make(ys / aspectRatio, 0, 0, 0, 0, ys, 0, 0, 0, 0, q, 1, 0, 0, -znearPlane * q, 0)
        End Function

        Public Shared Function LookAtLH(ByVal cameraPosition As Vector3, ByVal cameraTarget As Vector3, ByVal cameraUpVector As Vector3) As Matrix
            Dim zAxis As Vector3 = Vector3.Normalize(cameraTarget - cameraPosition)
            Dim xAxis As Vector3 = Vector3.Normalize(Vector3.Cross(cameraUpVector, zAxis))
            Dim yAxis As Vector3 = Vector3.Cross(zAxis, xAxis)
            Return Make(xAxis.X, yAxis.X, zAxis.X, 0, xAxis.Y, yAxis.Y, zAxis.Y, 0, xAxis.Z, yAxis.Z, zAxis.Z, 0,
                        -Vector3.Dot(xAxis, cameraPosition), -Vector3.Dot(yAxis, cameraPosition), -Vector3.Dot(zAxis, cameraPosition), 1)
        End Function

        ' Gauss-Jordan elimination with partial pivoting; a singular matrix gives the zero matrix.
        Friend Shared Function Invert(ByVal source As Matrix) As Matrix
            Dim a(3, 7) As Double
            For i As Integer = 0 To 3
                For j As Integer = 0 To 3
                    a(i, j) = source.Item(i, j)
                Next
                a(i, i + 4) = 1
            Next
            For c As Integer = 0 To 3
                Dim p As Integer = c
                For r As Integer = c + 1 To 3
                    If Math.Abs(a(r, c)) > Math.Abs(a(p, c)) Then p = r
                Next
                If Math.Abs(a(p, c)) < 1.0E-12 Then Return New Matrix
                For j As Integer = 0 To 7
                    Dim t As Double = a(c, j) : a(c, j) = a(p, j) : a(p, j) = t
                Next
                Dim d As Double = a(c, c)
                For j As Integer = 0 To 7
                    a(c, j) /= d
                Next
                For r As Integer = 0 To 3
                    If r <> c Then
                        Dim f As Double = a(r, c)
                        For j As Integer = 0 To 7
                            a(r, j) -= f * a(c, j)
                        Next
                    End If
                Next
            Next
            Dim result(15) As Single
            For i As Integer = 0 To 3
                For j As Integer = 0 To 3
                    result(i * 4 + j) = CSng(a(i, j + 4))
                Next
            Next
            Return New Matrix With {.m = result}
        End Function

        ' The point (x, y, z, 1) times this matrix, divided by w.
        Friend Function Apply(ByVal v As Vector3) As Vector3
            Dim w As Single = v.X * Item(0, 3) + v.Y * Item(1, 3) + v.Z * Item(2, 3) + Item(3, 3)
            If w = 0 Then w = 1
            Return New Vector3((v.X * Item(0, 0) + v.Y * Item(1, 0) + v.Z * Item(2, 0) + Item(3, 0)) / w,
                               (v.X * Item(0, 1) + v.Y * Item(1, 1) + v.Z * Item(2, 1) + Item(3, 1)) / w,
                               (v.X * Item(0, 2) + v.Y * Item(1, 2) + v.Z * Item(2, 2) + Item(3, 2)) / w)
        End Function

        ' The w the point would be divided by: at or below zero it lies behind the eye.
        Friend Function W(ByVal v As Vector3) As Single
            Return v.X * Item(0, 3) + v.Y * Item(1, 3) + v.Z * Item(2, 3) + Item(3, 3)
        End Function
    End Structure
End Namespace
