''' <summary>
''' A figure made of 3D segments: vertice1 and vertice2 are relative to ubicacion, p1 and p2 hold
''' the moved copies.
''' </summary>
<Serializable()> _
Public Class ImagenAntigua
    ''' <summary>
    ''' This offset is added to every vertice by actualizar_puntos to produce p1 and p2.
    ''' </summary>
    Public ubicacion As punto3d
    Dim rotacion_x, rotacion_y, rotacion_z As Double
    Public numero_maximo_de_lineas As Integer = 1000
    Public numero_de_lineas As Integer = 0
    ''' <summary>
    ''' Slots run from 0 to numero_maximo_de_lineas, but the code here starts counting at slot 1, so
    ''' slot 0 is not used.
    ''' </summary>
    Public linea(numero_maximo_de_lineas) As Linea
    Public Sub New()
        ubicacion = New punto3d
        numero_de_lineas = 10
        Dim i As Integer
        ' Only slots 1 to 100 get a Linea here; higher slots receive one only when añade_linea
        ' reaches them.
        For i = 1 To 100
            linea(i) = New Linea
        Next

        numero_de_lineas = 10
        linea(1).vertice1.x = 0.0
        linea(1).vertice1.y = 0.0
        linea(1).vertice1.z = 0.0

        linea(1).vertice2.x = 0.3
        linea(1).vertice2.y = 0.0
        linea(1).vertice2.z = 0.0

        linea(2).vertice1.x = 0.15
        linea(2).vertice1.y = 0.0
        linea(2).vertice1.z = 0.0

        linea(2).vertice2.x = 0.15
        linea(2).vertice2.y = 0.0
        linea(2).vertice2.z = -1.7

        linea(3).vertice1.x = -0.1
        linea(3).vertice1.y = 0.0
        linea(3).vertice1.z = -1.7

        linea(3).vertice2.x = 0.4
        linea(3).vertice2.y = 0.0
        linea(3).vertice2.z = -1.7

        linea(4).vertice1.x = 0.15
        linea(4).vertice1.y = +0.25
        linea(4).vertice1.z = -1.7

        linea(4).vertice2.x = 0.15
        linea(4).vertice2.y = -0.25
        linea(4).vertice2.z = -1.7

        linea(5).vertice1.x = 0.025
        linea(5).vertice1.y = 0.0
        linea(5).vertice1.z = 0.025

        linea(5).vertice2.x = -0.025
        linea(5).vertice2.y = 0.0
        linea(5).vertice2.z = 0.025

        linea(6).vertice1.x = -0.025
        linea(6).vertice1.y = 0.0
        linea(6).vertice1.z = 0.025

        linea(6).vertice2.x = -0.025
        linea(6).vertice2.y = 0.0
        linea(6).vertice2.z = -0.025

        linea(7).vertice1.x = -0.025
        linea(7).vertice1.y = 0.0
        linea(7).vertice1.z = -0.025

        linea(7).vertice2.x = 0.025
        linea(7).vertice2.y = 0.0
        linea(7).vertice2.z = -0.025

        linea(8).vertice1.x = +0.025
        linea(8).vertice1.y = 0.0
        linea(8).vertice1.z = -0.025

        linea(8).vertice2.x = 0.025
        linea(8).vertice2.y = 0.0
        linea(8).vertice2.z = 0.025

        linea(9).vertice1.x = -0.025
        linea(9).vertice1.y = 0.0
        linea(9).vertice1.z = 0.025

        linea(9).vertice2.x = 0.025
        linea(9).vertice2.y = 0.0
        linea(9).vertice2.z = -0.025

        linea(10).vertice1.x = 0.025
        linea(10).vertice1.y = 0.0
        linea(10).vertice1.z = 0.025

        linea(10).vertice2.x = -0.025
        linea(10).vertice2.y = 0.0
        linea(10).vertice2.z = -0.025

    End Sub

    ''' <summary>
    ''' Appends after the last line; numero_de_lineas must stay within numero_maximo_de_lineas
    ''' (1000), as nothing here checks it.
    ''' </summary>
    Sub añade_linea(ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double)
        ' The count is raised before writing, so with the constructor's 10 lines the first call
        ' fills slot 11. A fresh Linea replaces any object already in that slot.
        numero_de_lineas = numero_de_lineas + 1
        linea(numero_de_lineas) = New Linea
        Dim j As Integer = numero_de_lineas

        linea(j).vertice1.x = x
        linea(j).vertice1.y = y
        linea(j).vertice1.z = z

        linea(j).vertice2.x = x1
        linea(j).vertice2.y = y1
        linea(j).vertice2.z = z1
    End Sub

    ''' <summary>
    ''' Must run after moving ubicacion or adding lines, since p1 and p2 are not updated elsewhere
    ''' in this class. Only translation is applied; the rotation fields are not read. Example:
    ''' vertice (0.15, 0, -1.7) with ubicacion (2, 3, 0) gives (2.15, 3, -1.7).
    ''' </summary>
    Sub actualizar_puntos()
        Dim i As Integer
        ' Only slots 1 to numero_de_lineas are refreshed. With a count of 0 nothing changes, and
        ' slots above the count keep whatever p1 and p2 they had.
        For i = 1 To numero_de_lineas
            ' p1 and p2 are rebuilt from the vertices on every call, so repeated calls with the
            ' same ubicacion give the same result instead of adding the offset twice.
            linea(i).p1.x = linea(i).vertice1.x
            linea(i).p1.y = linea(i).vertice1.y
            linea(i).p1.z = linea(i).vertice1.z

            linea(i).p2.x = linea(i).vertice2.x
            linea(i).p2.y = linea(i).vertice2.y
            linea(i).p2.z = linea(i).vertice2.z
            linea(i).p1.x = linea(i).p1.x + ubicacion.x
            linea(i).p1.y = linea(i).p1.y + ubicacion.y
            linea(i).p1.z = linea(i).p1.z + ubicacion.z

            linea(i).p2.x = linea(i).p2.x + ubicacion.x
            linea(i).p2.y = linea(i).p2.y + ubicacion.y
            linea(i).p2.z = linea(i).p2.z + ubicacion.z
        Next
    End Sub

    ''' <summary>
    ''' Changes only ubicacion; call actualizar_puntos to move p1 and p2.
    ''' </summary>
    Sub setUbicacionXYZ(ByVal x As Double, ByVal y As Double, ByVal z As Double)
        ubicacion.x = x
        ubicacion.y = y
        ubicacion.z = z
    End Sub

    ''' <summary>
    ''' Each single-axis setter leaves the other two coordinates as they were and, like
    ''' setUbicacionXYZ, leaves p1 and p2 untouched.
    ''' </summary>
    Sub setUbicacion_X(ByVal valor As Double)
        ubicacion.x = valor
    End Sub

    Sub setUbicacion_Y(ByVal valor As Double)
        ubicacion.y = valor
    End Sub

    Sub setUbicacion_Z(ByVal valor As Double)
        ubicacion.z = valor
    End Sub

End Class
