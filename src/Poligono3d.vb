''' <summary>
''' A face of a speaker's box: vertice(1 to numero_de_vertices) in the model's own frame and p the
''' same corners placed in the room.
''' </summary>
<Serializable()> _
Public Class Poligono3d
    Public numero_maximo_de_vertices As Integer = 20
    Public numero_de_vertices As Integer = 0
    Public vertice(numero_maximo_de_vertices) As punto3d
    Public p(numero_maximo_de_vertices) As punto3d
    Public Sub New()
        For i As Integer = 0 To numero_maximo_de_vertices
            vertice(i) = New punto3d
            p(i) = New punto3d
        Next
    End Sub
End Class
