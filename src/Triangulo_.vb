''' <summary>
''' Triangle of the sphere meshes, holding its three corners.
''' </summary>
<Serializable()> _
Public Class Triangulo_
    Public v1, v2, v3 As punto3d
    Public Sub setV1V2V3(ByVal p1 As punto3d, ByVal p2 As punto3d, ByVal p3 As punto3d)
        v1 = p1
        v2 = p2
        v3 = p3
    End Sub
End Class
