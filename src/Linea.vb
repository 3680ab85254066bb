''' <summary>
''' Serializable line record holding two pairs of 3D points, a layer name and two 2D points.
''' </summary>
<Serializable()> _
Public Class Linea
    Public vertice1, vertice2, p1, p2 As punto3d
    Public layer As String
    Public p1_2d As Point = New Point
    Public p2_2d As Point = New Point
    Public Sub New()
        vertice1 = New punto3d
        vertice2 = New punto3d
        p1 = New punto3d
        p2 = New punto3d
    End Sub
End Class
