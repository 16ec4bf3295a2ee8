''' <summary>
''' Holds a named sub-object's vertex and triangle counts alongside untyped ArrayList collections.
''' </summary>
Public Class SubObject3D

    Public SubObjectName As String
    Public TotalVertex As Integer
    Public TotalTriangle As Integer
    Public VertexArray As ArrayList
    Public TriangleArray As ArrayList

End Class
