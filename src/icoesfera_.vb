''' <summary>
''' Builds a sphere mesh from the twenty icosahedron faces by running five rounds of subdivision
''' followed by normalisation. refinaEsfera splits every triangle into four through its edge
''' midpoints, writing the children into trianguloUtilitario and then copying them back.
''' normalizarEsfera then passes each vertex through Calculador.normalizaVectorConLargo with length
''' 10. The two arrays and their counts are state shared between these calls, and each refinement
''' must start with the utility count at zero.
''' </summary>
Public Class icoesfera_
    Public pIniciales(12) As punto3d
    ''' <summary>
    ''' Capacity caps the number of rounds: 20 faces become 80, 320, 1280, 5120 and then 20480 after
    ''' five rounds, and a sixth round would need 81920 slots.
    ''' </summary>
    Public numeroMaximoDeTriangulos As Integer = 50000
    Public triangulo(numeroMaximoDeTriangulos) As Triangulo_
    Public numeroDeTriangulos As Integer
    Public trianguloUtilitario(numeroMaximoDeTriangulos) As Triangulo_
    Public numeroDeTriangulosUtilitario As Integer
    Public colores(numeroMaximoDeTriangulos) As System.Drawing.Color

    Sub inicializar()

        Dim i As Integer
        For i = 1 To 12
            pIniciales(i) = New punto3d
        Next

        ' Both triangle arrays need a live object in every slot, because refinaEsfera writes into
        ' trianguloUtilitario slots without creating them.
        For i = 1 To numeroMaximoDeTriangulos
            triangulo(i) = New Triangulo_
            trianguloUtilitario(i) = New Triangulo_
            colores(i) = New System.Drawing.Color
        Next

        Dim t As Double
        t = (1.0 + Math.Sqrt(5.0)) / 2.0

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

        numeroDeTriangulos = 20
        ' Each refine is followed by a normalise, so the midpoints, which lie inside the sphere,
        ' are processed before the next split uses them.
        refinaEsfera()
        normalizarEsfera()
        refinaEsfera()
        normalizarEsfera()
        refinaEsfera()
        normalizarEsfera()
        refinaEsfera()
        normalizarEsfera()
        refinaEsfera()
        normalizarEsfera()

    End Sub

    Sub refinaEsfera()
        Dim pM(3) As punto3d
        pM(1) = New punto3d
        pM(2) = New punto3d
        pM(3) = New punto3d
        Dim j, i As Integer
        Dim triangulo_ As Triangulo_
        triangulo_ = New Triangulo_

        ' The parent is read from triangulo while its children go to the utility array, so no face
        ' is overwritten before it is split.
        For j = 1 To numeroDeTriangulos
            triangulo_ = triangulo(j)

            ' getPuntoMedio returns a new point on each call, so an edge shared by two parents
            ' gets two separate midpoint objects.
            pM(1) = getPuntoMedio(triangulo(j).v1, triangulo(j).v2)
            pM(2) = getPuntoMedio(triangulo(j).v2, triangulo(j).v3)
            pM(3) = getPuntoMedio(triangulo(j).v3, triangulo(j).v1)

            numeroDeTriangulosUtilitario = numeroDeTriangulosUtilitario + 1
            ' The children are the corner triangles at v1, v2 and v3 followed by the centre
            ' triangle, and each keeps the parent's winding; for a parent (A,B,C) the centre is
            ' (mid AB, mid BC, mid CA).
            trianguloUtilitario(numeroDeTriangulosUtilitario).setV1V2V3(triangulo_.v1, pM(1), pM(3))
            numeroDeTriangulosUtilitario = numeroDeTriangulosUtilitario + 1
            trianguloUtilitario(numeroDeTriangulosUtilitario).setV1V2V3(pM(1), triangulo_.v2, pM(2))
            numeroDeTriangulosUtilitario = numeroDeTriangulosUtilitario + 1
            trianguloUtilitario(numeroDeTriangulosUtilitario).setV1V2V3(pM(3), pM(2), triangulo_.v3)
            numeroDeTriangulosUtilitario = numeroDeTriangulosUtilitario + 1
            trianguloUtilitario(numeroDeTriangulosUtilitario).setV1V2V3(pM(1), pM(2), pM(3))

        Next

        For i = 1 To numeroDeTriangulosUtilitario
            ' A fresh Triangulo_ per slot keeps triangulo from sharing objects with
            ' trianguloUtilitario, whose slots are reused in the next round.
            triangulo(i) = New Triangulo_
            triangulo(i).setV1V2V3(trianguloUtilitario(i).v1, trianguloUtilitario(i).v2, trianguloUtilitario(i).v3)
        Next

        numeroDeTriangulos = numeroDeTriangulosUtilitario
        ' Resetting the count to 0 lets the next round fill the utility array from slot 1.
        numeroDeTriangulosUtilitario = 0
    End Sub

    Sub normalizarEsfera()
        Dim radius As Double = 10.0
        Dim i As Integer
        For i = 1 To numeroDeTriangulos
            triangulo(i).v1 = Calculador.normalizaVectorConLargo(triangulo(i).v1, radius)
            triangulo(i).v2 = Calculador.normalizaVectorConLargo(triangulo(i).v2, radius)
            triangulo(i).v3 = Calculador.normalizaVectorConLargo(triangulo(i).v3, radius)
        Next
    End Sub

    ''' <summary>
    ''' Takes the component-wise average, so (0,0,0) and (2,4,6) give (1,2,3).
    ''' </summary>
    Function getPuntoMedio(ByVal p1 As punto3d, ByVal p2 As punto3d)
        Dim pM As punto3d
        pM = New punto3d
        pM.x = (p1.x + p2.x) / 2.0
        pM.y = (p1.y + p2.y) / 2.0
        pM.z = (p1.z + p2.z) / 2.0
        Return pM
    End Function

    Sub asignaInicialesATriangulos(ByVal n As Integer, ByVal v1 As Integer, ByVal v2 As Integer, ByVal v3 As Integer)
        triangulo(n).setV1V2V3(pIniciales(v1 + 1), pIniciales(v2 + 1), pIniciales(v3 + 1))
    End Sub

End Class
