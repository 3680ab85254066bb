''' <summary>
''' Builds a grid of 3D points spread evenly between four corner points, and groups each cell of
''' four neighbouring points into a quadrilateral with a centre point. Set4Puntos stores the corners
''' and cambia_resolucion sizes and refills both arrays. actualiza_malla then places the corner
''' objects in the grid, interpolates the left and right columns, fills each row between them and
''' links the cells. Grid and cells share point objects, and indices run from 1, so slot 0 of each
''' dimension stays empty.
''' </summary>
<Serializable()> Public Class Malla_de_spl


    Public maximo_de_divisiones As Integer = 500
    Public numero_de_x As Integer = 20
    Public numero_de_y As Integer = 20

    ''' <summary>
    ''' Left out of serialization, so after a load these hold nothing until cambia_resolucion
    ''' rebuilds them.
    ''' </summary>
    <NonSerialized()> Public p(5, 5) As punto3d
    <NonSerialized()> Public cuadrilatero(5, 5) As Cuadrilatero_de_malla

    Public p_izquierdo_superior As New punto3d
    Public p_derecho_superior As New punto3d
    Public p_izquierdo_inferior As New punto3d
    Public p_derecho_inferior As New punto3d


    Sub New()

        'inicializo arrays.
        numero_de_x = 20
        numero_de_y = 20

        ReDim p(20, 20)
        Dim x, y As Integer
        For x = 1 To numero_de_x
            For y = 1 To numero_de_y
                p(x, y) = New punto3d
            Next
        Next

        cambia_resolucion(20, 20)


    End Sub

    ''' <summary>
    ''' Each count must be at least 2, because actualiza_malla divides every step by count minus
    ''' one.
    ''' </summary>
    Sub cambia_resolucion(ByVal resX As Integer, ByVal resY As Integer)
        numero_de_x = resX
        numero_de_y = resY

        ReDim p(numero_de_x, numero_de_y)
        ReDim cuadrilatero(numero_de_x, numero_de_y)
        Dim x, y As Integer
        For x = 1 To numero_de_x
            For y = 1 To numero_de_y
                p(x, y) = New punto3d
            Next
        Next

        For x = 1 To numero_de_x
            For y = 1 To numero_de_y
                cuadrilatero(x, y) = New Cuadrilatero_de_malla
            Next
        Next


        actualiza_malla()
    End Sub

    Sub actualiza_malla()


        ' The corners go in by reference before any interpolation, so the edges start from the
        ' current corners. Writing back into them leaves them where they were, because the offset
        ' is 0 at the first row and the full span at the last.
        p(1, 1) = p_izquierdo_superior
        p(numero_de_x, 1) = p_derecho_superior
        p(1, numero_de_y) = p_izquierdo_inferior
        p(numero_de_x, numero_de_y) = p_derecho_inferior

        Dim distancia As Double
        Dim delta As New punto3d
        Dim delta_cada_punto As New punto3d
        Dim y, x As Integer
        For y = 1 To numero_de_y

            '1era columna
            delta = Calculador.Calcula_vector_desde_p1_a_p2(p(1, 1), p(1, numero_de_y))
            distancia = Calculador.distancia_3d(p(1, 1), p(1, numero_de_y))
            delta_cada_punto.x = delta.x / (numero_de_y - 1)
            delta_cada_punto.y = delta.y / (numero_de_y - 1)
            delta_cada_punto.z = delta.z / (numero_de_y - 1)
            p(1, y).x = p(1, 1).x + (y - 1) * delta_cada_punto.x
            p(1, y).y = p(1, 1).y + (y - 1) * delta_cada_punto.y
            p(1, y).z = p(1, 1).z + (y - 1) * delta_cada_punto.z

            '2da columna
            delta = Calculador.Calcula_vector_desde_p1_a_p2(p(numero_de_x, 1), p(numero_de_x, numero_de_y))
            distancia = Calculador.distancia_3d(p(numero_de_x, 1), p(numero_de_x, numero_de_y))
            delta_cada_punto.x = delta.x / (numero_de_y - 1)
            delta_cada_punto.y = delta.y / (numero_de_y - 1)
            delta_cada_punto.z = delta.z / (numero_de_y - 1)
            p(numero_de_x, y).x = p(numero_de_x, 1).x + (y - 1) * delta_cada_punto.x
            p(numero_de_x, y).y = p(numero_de_x, 1).y + (y - 1) * delta_cada_punto.y
            p(numero_de_x, y).z = p(numero_de_x, 1).z + (y - 1) * delta_cada_punto.z

            'las interiores
            delta = Calculador.Calcula_vector_desde_p1_a_p2(p(1, y), p(numero_de_x, y))
            delta_cada_punto.x = delta.x / (numero_de_x - 1)
            delta_cada_punto.y = delta.y / (numero_de_x - 1)
            delta_cada_punto.z = delta.z / (numero_de_x - 1)

            For x = 2 To numero_de_x - 1
                p(x, y).x = p(1, y).x + (x - 1) * delta_cada_punto.x
                p(x, y).y = p(1, y).y + (x - 1) * delta_cada_punto.y
                p(x, y).z = p(1, y).z + (x - 1) * delta_cada_punto.z
            Next
        Next


        ' Cells stop one short of each count, so the last row and column of cuadrilatero stay
        ' unlinked. The points run around the cell, and the centre is their average: (0,0,0),
        ' (1,0,0), (1,1,0), (0,1,0) give (0.5, 0.5, 0).
        For x = 1 To numero_de_x - 1
            For y = 1 To numero_de_y - 1
                cuadrilatero(x, y).p(1) = p(x, y)
                cuadrilatero(x, y).p(2) = p(x + 1, y)
                cuadrilatero(x, y).p(3) = p(x + 1, y + 1)
                cuadrilatero(x, y).p(4) = p(x, y + 1)
                cuadrilatero(x, y).punto_central.x = (cuadrilatero(x, y).p(1).x + cuadrilatero(x, y).p(2).x + cuadrilatero(x, y).p(3).x + cuadrilatero(x, y).p(4).x) / 4
                cuadrilatero(x, y).punto_central.y = (cuadrilatero(x, y).p(1).y + cuadrilatero(x, y).p(2).y + cuadrilatero(x, y).p(3).y + cuadrilatero(x, y).p(4).y) / 4
                cuadrilatero(x, y).punto_central.z = (cuadrilatero(x, y).p(1).z + cuadrilatero(x, y).p(2).z + cuadrilatero(x, y).p(3).z + cuadrilatero(x, y).p(4).z) / 4
            Next
        Next

    End Sub


    ''' <summary>
    ''' Keeps the caller's objects rather than copies and does not rebuild the grid; actualiza_malla
    ''' has to run for them to show.
    ''' </summary>
    Sub Set4Puntos(ByVal p1 As punto3d, ByVal p2 As punto3d, ByVal p3 As punto3d, ByVal p4 As punto3d)
        Me.p_izquierdo_superior = p1
        Me.p_derecho_superior = p2
        Me.p_izquierdo_inferior = p3
        Me.p_derecho_inferior = p4

    End Sub



End Class
