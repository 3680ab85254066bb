''' <summary>
''' Builds a regular icosahedron from twelve golden-ratio vertices and twenty faces wired to them.
''' The arrays start empty, so inicializar must run before anything reads them. It fills slots 1 to
''' 12 and 1 to 5000 with new objects and then sets only the first twenty triangles.
''' </summary>
Public Class icoesfera
    ''' <summary>
    ''' Index 0 of each array is never filled, so callers must read from 1.
    ''' </summary>
    Public pIniciales(12) As punto3d
    Public triangulo(5000) As Triangulo_
    Sub inicializar()

        Dim i As Integer
        For i = 1 To 12
            pIniciales(i) = New punto3d
        Next

        For i = 1 To 5000
            triangulo(i) = New Triangulo_
        Next

        Dim t As Double
        ' t is the golden ratio, about 1.618, and the vertices are the cyclic permutations of (±1,
        ' ±t, 0).
        t = (1 + Math.Sqrt(5)) / 2

        pIniciales(1).setXYZ(-1, t, 0)
        pIniciales(2).setXYZ(1, t, 0)
        pIniciales(3).setXYZ(-1, -t, 0)
        pIniciales(4).setXYZ(1, -t, 0)

        pIniciales(5).setXYZ(0, -1, t)
        pIniciales(6).setXYZ(0, 1, t)
        pIniciales(7).setXYZ(0, -1, -t)
        pIniciales(8).setXYZ(0, 1, -t)

        pIniciales(9).setXYZ(t, 0, -1)
        pIniciales(10).setXYZ(t, 0, 1)
        pIniciales(11).setXYZ(-t, 0, -1)
        pIniciales(12).setXYZ(-t, 0, 1)

        ' Vertex arguments are 0-based indices 0 to 11, shifted by one inside
        ' asignaInicialesATriangulos, so face 1 (0, 11, 5) uses pIniciales 1, 12 and 6.
        asignaInicialesATriangulos(1, 0, 11, 5)
        asignaInicialesATriangulos(2, 0, 5, 1)
        asignaInicialesATriangulos(3, 0, 1, 7)
        asignaInicialesATriangulos(4, 0, 7, 10)
        asignaInicialesATriangulos(5, 0, 10, 11)


        asignaInicialesATriangulos(6, 1, 5, 9)
        asignaInicialesATriangulos(7, 5, 11, 4)
        asignaInicialesATriangulos(8, 11, 10, 2)
        asignaInicialesATriangulos(9, 10, 7, 6)
        asignaInicialesATriangulos(10, 7, 1, 8)

        asignaInicialesATriangulos(11, 3, 9, 4)
        asignaInicialesATriangulos(12, 3, 4, 2)
        asignaInicialesATriangulos(13, 3, 2, 6)
        asignaInicialesATriangulos(14, 3, 6, 8)
        asignaInicialesATriangulos(15, 3, 8, 9)

        asignaInicialesATriangulos(16, 4, 9, 5)
        asignaInicialesATriangulos(17, 2, 4, 11)
        asignaInicialesATriangulos(18, 6, 2, 10)
        asignaInicialesATriangulos(19, 8, 6, 7)
        asignaInicialesATriangulos(20, 9, 8, 1)

    End Sub
    Sub asignaInicialesATriangulos(ByVal n As Integer, ByVal v1 As Integer, ByVal v2 As Integer, ByVal v3 As Integer)
        triangulo(n).setV1V2V3(pIniciales(v1 + 1), pIniciales(v2 + 1), pIniciales(v3 + 1))
    End Sub
    Private Sub icoesfera_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        inicializar()
    End Sub
End Class
