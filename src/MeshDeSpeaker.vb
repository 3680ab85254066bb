''' <summary>
''' Holds a wireframe of up to numero_maximo_de_lineas lines and a triangle array. Every slot from 1
''' is created up front, so callers fill vertices in place, and numeroDeLineas marks how many lines
''' are in use. muevete adds the same offset to both vertices of those lines and leaves the
''' triangles as they are.
''' </summary>
Public Class MeshDeSpeaker

    Public numeroDeLineas As Integer = 0
    Public linea(numero_maximo_de_lineas) As Linea

    Public numeroMaximoDeTriangulos As Integer = 5000
    Public tr(numeroMaximoDeTriangulos) As Triangulos
    Public numeroDeTriangulos As Integer = 0


    Public Shared numero_maximo_de_lineas As Integer = 5000

    Sub New()
        Dim n As Integer

        For n = 1 To numero_maximo_de_lineas
            linea(n) = New Linea
        Next
        For n = 1 To numeroMaximoDeTriangulos
            tr(n) = New Triangulos
        Next

    End Sub

    Sub setNumeroDeLineas(ByVal n As Integer)

        numeroDeLineas = n
    End Sub

    Sub muevete(ByVal x As Double, ByVal y As Double, ByVal z As Double)

        Dim n As Integer
        For n = 1 To numeroDeLineas
            linea(n).vertice1.x = linea(n).vertice1.x + x
            linea(n).vertice1.y = linea(n).vertice1.y + y
            linea(n).vertice1.z = linea(n).vertice1.z + z

            linea(n).vertice2.x = linea(n).vertice2.x + x
            linea(n).vertice2.y = linea(n).vertice2.y + y
            linea(n).vertice2.z = linea(n).vertice2.z + z

        Next
    End Sub

End Class
