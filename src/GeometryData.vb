' The meshes that Form1's Render hands to the scene: the filled triangles, the triangle outlines, the
' edges between parts, and the marker of the picked node.
Public Class GeometryData
    Inherits DX11Engine.Mesh
End Class

Public Class Kanten1Data
    Inherits DX11Engine.Mesh

    Public Sub New()
        Lines = True
    End Sub
End Class

Public Class Kanten1bData
    Inherits Kanten1Data
End Class

Public Class NodeMarker
    Inherits Kanten1Data
End Class
