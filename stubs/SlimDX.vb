' Stand-in for SlimDX (a Windows-only DirectX wrapper): the vector, quaternion and matrix types the
' program uses, with their math done by System.Numerics, and the Direct2D and DirectWrite types that
' Form1 only declares.
Namespace SlimDX
    Public Structure Vector3
        Public X As Single
        Public Y As Single
        Public Z As Single

        Public Sub New(x As Single, y As Single, z As Single)
            Me.X = x
            Me.Y = y
            Me.Z = z
        End Sub

        Public Shared Function Subtract(left As Vector3, right As Vector3) As Vector3
            Return New Vector3(left.X - right.X, left.Y - right.Y, left.Z - right.Z)
        End Function

        ''' <summary>A point times the view-projection matrix, divided by w, mapped into the viewport.</summary>
        Public Shared Function Project(vector As Vector3, x As Single, y As Single, width As Single, height As Single,
                                       minZ As Single, maxZ As Single, worldViewProjection As Matrix) As Vector3
            Dim v = Numerics.Vector4.Transform(New Numerics.Vector4(vector.X, vector.Y, vector.Z, 1), worldViewProjection.Value)
            Return New Vector3(x + (1 + v.X / v.W) * width / 2, y + (1 - v.Y / v.W) * height / 2, minZ + v.Z / v.W * (maxZ - minZ))
        End Function
    End Structure

    Public Structure Quaternion
        Public W As Single
        Public X As Single
        Public Y As Single
        Public Z As Single
    End Structure

    Public Structure Matrix
        Public Value As Numerics.Matrix4x4
    End Structure
End Namespace

Namespace SlimDX.Direct2D
    Public Class RenderTarget
    End Class

    Public Class SolidColorBrush
    End Class
End Namespace

Namespace SlimDX.DirectWrite
    Public Class TextFormat
    End Class

    Public Class TextLayout
    End Class
End Namespace
