' Places a mesh model in 3D space and measures the direction of a point relative to that
' placement. actualizar_puntos rotates the shared mesh `dibujo` about x, then y, then z by the
' three private angles and then shifts it by `ubicacion`. It also computes placed copies of the
' radiating vertex, the laser direction and the three unit-axis markers. obtiene_angulo_yaw and
' obtiene_angulo_roll undo the rotations for a given point and store a yaw in [0, 360) and a roll
' in [0, 180). obtiene_indices_yaw_roll must run after them, because it turns those stored angles
' into 5-degree bin indices.
Option Strict Off
Imports System.Math
<System.Serializable()> Public Class Wireframe

    Public ubicacion As punto3d

    Public vertice_radiante As punto3d
    Public p_radiante As punto3d

    ''' <summary>
    ''' Declared without a type, so under Option Strict Off this holds an Object; it is also the
    ''' upper bound of `cara`, giving slots 0 to 20.
    ''' </summary>
    Public numero_maximo_de_caras = 20
    ''' <summary>
    ''' Counts the faces in use; the face loops run from 1 to this count, so slot 0 of `cara` is
    ''' never read by them.
    ''' </summary>
    Public numero_de_caras As Integer = 0
    Public cara(numero_maximo_de_caras) As Poligono3d
    '-----LINEAS--------------------------
    Public numero_de_lineas As Integer = 0
    ''' <summary>
    ''' Has slots 0 to 50, but the constructor creates only `linea(0)`; the other slots stay Nothing
    ''' until something else fills them.
    ''' </summary>
    Public linea(50) As Linea
    '-------------------
    Public dibujo As MeshDeSpeaker
    ''' <summary>
    ''' The constructor sets this to the unit x direction; actualizar_puntos rotates it into
    ''' `p_vector_laser` but does not add `ubicacion`, so the result stays a direction rather than a
    ''' position.
    ''' </summary>
    Public vector_laser As punto3d
    Public p_vector_laser As punto3d

    ''' <summary>
    ''' Unit vectors along the three axes; actualizar_puntos rotates and translates them into the
    ''' matching `pEscuadra` fields, which end up at the tips of the model's axes in world space.
    ''' </summary>
    Public verticeEscuadraX As punto3d
    Public verticeEscuadraY As punto3d
    Public verticeEscuadraZ As punto3d
    Public pEscuadraX As punto3d
    Public pEscuadraY As punto3d
    Public pEscuadraZ As punto3d
    '----------VARIABLES PARA EL AUTOAFINADOR------------
    Private rotacion_x As Double = 0
    Private rotacion_y As Double = 0
    Private rotacion_z As Double = 0
    Public angulo_yaw As Double
    Public angulo_roll As Double
    ''' <summary>
    ''' 5-degree bin indices written by obtiene_indices_yaw_roll; each superior index is always its
    ''' inferior index plus one.
    ''' </summary>
    Public indice_yaw_inferior As Integer
    Public indice_roll_inferior As Integer

    Public indice_yaw_superior As Integer
    Public indice_roll_superior As Integer

    Public indice_yaw As Integer
    Public indice_roll As Integer
    '-----------------
    Public Sub New()
        dibujo = New MeshDeSpeaker
        ubicacion = New punto3d
        vertice_radiante = New punto3d
        p_radiante = New punto3d

        Dim i As Integer
        For i = 0 To numero_maximo_de_caras
            cara(i) = New Poligono3d
        Next
        vector_laser = New punto3d
        vector_laser.x = 1
        vector_laser.y = 0
        vector_laser.z = 0

        p_vector_laser = New punto3d

        Dim e As Integer
        For e = 0 To 0
            linea(e) = New Linea
        Next
        linea(0).vertice2.x = 100
        numero_de_caras = 0

        ' A near-zero offset rather than exact zeros.
        vertice_radiante.setXYZ(0.00000001, 0.00000001, 0.00000001)


        verticeEscuadraX = New punto3d(1, 0, 0)
        verticeEscuadraY = New punto3d(0, 1, 0)
        verticeEscuadraZ = New punto3d(0, 0, 1)
        pEscuadraX = New punto3d
        pEscuadraY = New punto3d
        pEscuadraZ = New punto3d

    End Sub

    ''' <summary>
    ''' Shifts every face vertex's y by minus half the y extent, since y - yMax + yMin + (yMax -
    ''' yMin)/2 reduces to y - (yMax - yMin)/2. For example, with y from 2 to 10, every y drops by
    ''' 4, giving -2 to 6.
    ''' </summary>
    Sub centrar_caja_en_Y()
        'obtener ymin e y max
        Dim yMax As Double = -5000000
        Dim yMin As Double = 50000000
        Dim i As Integer
        Dim j As Integer

        Dim d As Integer
        Dim c As Integer

        For i = 1 To numero_de_caras
            For j = 1 To cara(i).numero_de_vertices
                If cara(i).vertice(j).y > yMax Then yMax = cara(i).vertice(j).y
                If cara(i).vertice(j).y < yMin Then yMin = cara(i).vertice(j).y
            Next
        Next

        For d = 1 To numero_de_caras
            For c = 1 To cara(d).numero_de_vertices
                cara(d).vertice(c).y = cara(d).vertice(c).y - yMax + yMin + (yMax - yMin) / 2
            Next
        Next

    End Sub

    Sub centrar_caja_en_Z_Deprecated()
        'obtener zmin y zmax
        Dim zMax As Double = -5000000
        Dim zMin As Double = 50000000
        Dim i As Integer
        Dim j As Integer

        Dim d As Integer
        Dim c As Integer

        For i = 1 To numero_de_caras
            For j = 1 To cara(i).numero_de_vertices
                If cara(i).vertice(j).z > zMax Then zMax = cara(i).vertice(j).z
                If cara(i).vertice(j).z < zMin Then zMin = cara(i).vertice(j).z
            Next
        Next

        For d = 1 To numero_de_caras
            For c = 1 To cara(d).numero_de_vertices
                ' Like the y version, this shifts every z by half the z extent. With z from 0 to
                ' 6, each z drops by 3, which centres that range on 0.
                cara(d).vertice(c).z = cara(d).vertice(c).z - (zMax - zMin) / 2
            Next
        Next


    End Sub

    ''' <summary>
    ''' Mirrors every face vertex across the x = 0 plane; running it twice restores the original
    ''' coordinates.
    ''' </summary>
    Sub invertirCajaEnX_DEPRECATED()
        Dim i, j As Integer
        For i = 1 To numero_de_caras
            For j = 1 To cara(i).numero_de_vertices
                cara(i).vertice(j).x = -cara(i).vertice(j).x
            Next
        Next
    End Sub

    ''' <summary>
    ''' Works in place on the vertices stored in `dibujo`, so the output depends on their state
    ''' before the call. Rotation is applied before translation, so the model turns about its own
    ''' origin and then moves as a whole to `ubicacion`.
    ''' </summary>
    Public Sub actualizar_puntos()
        Dim i, j, k2, k1 As Integer

        For i = 1 To dibujo.numeroDeLineas
            ' Applies the rotations in nested order: x first, then y, then z.
            dibujo.linea(i).vertice1 = Calculador.rotar_en_z(Calculador.rotar_en_y(Calculador.rotar_en_x(dibujo.linea(i).vertice1, Me.rotacion_x), Me.rotacion_y), Me.rotacion_z)
            dibujo.linea(i).vertice2 = Calculador.rotar_en_z(Calculador.rotar_en_y(Calculador.rotar_en_x(dibujo.linea(i).vertice2, Me.rotacion_x), Me.rotacion_y), Me.rotacion_z)
        Next

        For j = 1 To dibujo.numeroDeTriangulos
            dibujo.tr(j).p(1) = Calculador.rotar_en_z(Calculador.rotar_en_y(Calculador.rotar_en_x(dibujo.tr(j).p(1), Me.rotacion_x), Me.rotacion_y), Me.rotacion_z)
            dibujo.tr(j).p(2) = Calculador.rotar_en_z(Calculador.rotar_en_y(Calculador.rotar_en_x(dibujo.tr(j).p(2), Me.rotacion_x), Me.rotacion_y), Me.rotacion_z)
            dibujo.tr(j).p(3) = Calculador.rotar_en_z(Calculador.rotar_en_y(Calculador.rotar_en_x(dibujo.tr(j).p(3), Me.rotacion_x), Me.rotacion_y), Me.rotacion_z)
        Next
        p_vector_laser = Calculador.rotar_en_z(Calculador.rotar_en_y(Calculador.rotar_en_x(vector_laser, Me.rotacion_x), Me.rotacion_y), Me.rotacion_z)


        pEscuadraX = Calculador.rotar_en_z(Calculador.rotar_en_y(Calculador.rotar_en_x(verticeEscuadraX, Me.rotacion_x), Me.rotacion_y), Me.rotacion_z)
        pEscuadraY = Calculador.rotar_en_z(Calculador.rotar_en_y(Calculador.rotar_en_x(verticeEscuadraY, Me.rotacion_x), Me.rotacion_y), Me.rotacion_z)
        pEscuadraZ = Calculador.rotar_en_z(Calculador.rotar_en_y(Calculador.rotar_en_x(verticeEscuadraZ, Me.rotacion_x), Me.rotacion_y), Me.rotacion_z)

        ' The radiating vertex and the three axis tips get the same rotation and then the
        ' translation, so they follow the model.
        p_radiante = Calculador.rotar_en_z(Calculador.rotar_en_y(Calculador.rotar_en_x(vertice_radiante, Me.rotacion_x), Me.rotacion_y), Me.rotacion_z)
        p_radiante.x = p_radiante.x + ubicacion.x
        p_radiante.y = p_radiante.y + ubicacion.y
        p_radiante.z = p_radiante.z + ubicacion.z

        pEscuadraX.x = pEscuadraX.x + ubicacion.x
        pEscuadraX.y = pEscuadraX.y + ubicacion.y
        pEscuadraX.z = pEscuadraX.z + ubicacion.z

        pEscuadraY.x = pEscuadraY.x + ubicacion.x
        pEscuadraY.y = pEscuadraY.y + ubicacion.y
        pEscuadraY.z = pEscuadraY.z + ubicacion.z

        pEscuadraZ.x = pEscuadraZ.x + ubicacion.x
        pEscuadraZ.y = pEscuadraZ.y + ubicacion.y
        pEscuadraZ.z = pEscuadraZ.z + ubicacion.z

        ' The translation runs as a separate pass after all rotations; adding `ubicacion` before
        ' rotating would swing the model around the world origin instead.
        For k2 = 1 To dibujo.numeroDeLineas
            dibujo.linea(k2).vertice1.x = dibujo.linea(k2).vertice1.x + ubicacion.x
            dibujo.linea(k2).vertice1.y = dibujo.linea(k2).vertice1.y + ubicacion.y
            dibujo.linea(k2).vertice1.z = dibujo.linea(k2).vertice1.z + ubicacion.z
            dibujo.linea(k2).vertice2.x = dibujo.linea(k2).vertice2.x + ubicacion.x
            dibujo.linea(k2).vertice2.y = dibujo.linea(k2).vertice2.y + ubicacion.y
            dibujo.linea(k2).vertice2.z = dibujo.linea(k2).vertice2.z + ubicacion.z
        Next

        For k1 = 1 To dibujo.numeroDeTriangulos
            dibujo.tr(k1).p(1).x = dibujo.tr(k1).p(1).x + ubicacion.x
            dibujo.tr(k1).p(1).y = dibujo.tr(k1).p(1).y + ubicacion.y
            dibujo.tr(k1).p(1).z = dibujo.tr(k1).p(1).z + ubicacion.z
            dibujo.tr(k1).p(2).x = dibujo.tr(k1).p(2).x + ubicacion.x
            dibujo.tr(k1).p(2).y = dibujo.tr(k1).p(2).y + ubicacion.y
            dibujo.tr(k1).p(2).z = dibujo.tr(k1).p(2).z + ubicacion.z
            dibujo.tr(k1).p(3).x = dibujo.tr(k1).p(3).x + ubicacion.x
            dibujo.tr(k1).p(3).y = dibujo.tr(k1).p(3).y + ubicacion.y
            dibujo.tr(k1).p(3).z = dibujo.tr(k1).p(3).z + ubicacion.z
        Next
    End Sub
    ''' <summary>
    ''' Stores in `angulo_yaw` the angle in degrees between the model's local +x axis and the
    ''' direction from `punto_radiante` to `p_`. The point is copied first, so the caller's point is
    ''' not modified.
    ''' </summary>
    Public Sub obtiene_angulo_yaw(ByVal p_ As punto3d, ByVal punto_radiante As punto3d)

        Dim p As New punto3d

        p.x = p_.x
        p.y = p_.y
        p.z = p_.z

        Dim retorno As Double = 0
        p.x = p.x - punto_radiante.x
        p.y = p.y - punto_radiante.y
        p.z = p.z - punto_radiante.z

        ' Undoes the model's rotation in reverse order, z then y then x, with negated angles; 360
        ' - rotacion_z turns by the same amount as -rotacion_z.
        If rotacion_z <> 0 Then p = Calculador.rotar_en_z(p, 360 - rotacion_z)
        If rotacion_y <> 0 Then p = Calculador.rotar_en_y(p, -rotacion_y)
        If rotacion_x <> 0 Then p = Calculador.rotar_en_x(p, -rotacion_x)

        ' Nudges each coordinate off zero, which keeps the Atan divisions away from a zero x. It
        ' also means the exact-zero branches below match only when a coordinate is exactly
        ' -0.0000001 before the nudge.
        p.x = p.x + 0.0000001
        p.y = p.y + 0.0000001
        p.z = p.z + 0.0000001

        ' The distance from the x axis, which is the side opposite the yaw angle; its quadrant
        ' comes from the signs of z and x.
        Dim proyectado As Double = Math.Sqrt((p.z) ^ 2 + (p.y) ^ 2)

        ' Worked values: (1, 0, 1) gives Atan(1) = 45; (-1, 0, 1) gives 135; (-1, 0, -1) gives
        ' 225; (1, 0, -1) gives 315. If no branch matches, the result stays 0.
        If p.x > 0 And p.z = 0 Then
            If p.y > 0 Then
                retorno = System.Math.Atan(System.Math.Abs(p.y) / System.Math.Abs(p.x))
            Else
                retorno = funciones.radian(360) - System.Math.Atan(System.Math.Abs(p.y) / System.Math.Abs(p.x))
            End If
        ElseIf p.z > 0 And p.x = 0 Then
            retorno = funciones.radian(90)
        ElseIf p.x < 0 And p.z = 0 Then
            If p.y > 0 Then
                retorno = funciones.radian(180) - System.Math.Atan(System.Math.Abs(p.y) / System.Math.Abs(p.x))
            Else
                retorno = funciones.radian(180) + System.Math.Atan(System.Math.Abs(p.y) / System.Math.Abs(p.x))
            End If
        ElseIf p.z < 0 And p.x = 0 Then
            retorno = funciones.radian(270)
        ElseIf p.z > 0 And p.x > 0 Then
            retorno = System.Math.Atan(System.Math.Abs(proyectado) / System.Math.Abs(p.x))
        ElseIf p.z > 0 And p.x < 0 Then
            retorno = funciones.radian(180) - System.Math.Atan(System.Math.Abs(proyectado) / System.Math.Abs(p.x))
        ElseIf p.z < 0 And p.x < 0 Then
            retorno = funciones.radian(180) + System.Math.Atan(System.Math.Abs(proyectado) / System.Math.Abs(p.x))
        ElseIf p.z < 0 And p.x > 0 Then
            retorno = funciones.radian(360) - System.Math.Atan(System.Math.Abs(proyectado) / System.Math.Abs(p.x))
        End If
        retorno = funciones.sexagesimal(retorno)

        ' Only one wrap is needed, since the branches produce at most 360 degrees.
        If retorno >= 360 Then
            retorno -= 360
        End If

        angulo_yaw = retorno

    End Sub

    ''' <summary>
    ''' Stores in `angulo_roll` the angle of the direction in the local y-z plane, folded into [0,
    ''' 180) so that opposite directions share a value. Unlike yaw, no nudge is added, so the
    ''' exact-zero branches can match, and when y and z are both 0 the result is 0.
    ''' </summary>
    Public Sub obtiene_angulo_roll(ByVal p_ As punto3d, ByVal punto_radiante As punto3d)

        Dim p As New punto3d
        p.x = p_.x
        p.y = p_.y
        p.z = p_.z

        Dim retorno As Double = 0
        p.x = p.x - punto_radiante.x
        p.y = p.y - punto_radiante.y
        p.z = p.z - punto_radiante.z

        If rotacion_z <> 0 Then p = Calculador.rotar_en_z(p, 360 - rotacion_z)
        If rotacion_y <> 0 Then p = Calculador.rotar_en_y(p, -rotacion_y)
        If rotacion_x <> 0 Then p = Calculador.rotar_en_x(p, -rotacion_x)

        If p.y > 0 And p.z = 0 Then
            retorno = funciones.radian(0)
        ElseIf p.y < 0 And p.z = 0 Then
            retorno = funciones.radian(0)
        ElseIf p.z > 0 And p.y = 0 Then
            retorno = funciones.radian(90)
        ElseIf p.z < 0 And p.y = 0 Then
            retorno = funciones.radian(90)
        ElseIf p.y > 0 And p.z < 0 Then
            ' For example, (y, z) = (1, 1) and (-1, -1) both give 45, while (1, -1) and (-1, 1)
            ' both give 135.
            retorno = funciones.radian(180) - System.Math.Atan(System.Math.Abs(p.z) / System.Math.Abs(p.y))
        ElseIf p.y < 0 And p.z < 0 Then
            retorno = System.Math.Atan(System.Math.Abs(p.z) / System.Math.Abs(p.y))
        ElseIf p.y < 0 And p.z > 0 Then
            retorno = funciones.radian(180) - System.Math.Atan(System.Math.Abs(p.z) / System.Math.Abs(p.y))
        ElseIf p.y > 0 And p.z > 0 Then
            retorno = System.Math.Atan(System.Math.Abs(p.z) / System.Math.Abs(p.y))
        End If
        retorno = funciones.sexagesimal(retorno)

        If retorno >= 180 Then
            retorno -= 180
        End If

        angulo_roll = retorno

    End Sub

    ''' <summary>
    ''' Converts the stored angles into 5-degree bins: yaw 47.3 gives indices 9 and 10, and roll 12
    ''' gives 2 and 3. Floor returns a Double, which Option Strict Off narrows to Integer.
    ''' </summary>
    Public Sub obtiene_indices_yaw_roll()
        indice_yaw_inferior = Floor(angulo_yaw / 5)
        indice_roll_inferior = Floor(angulo_roll / 5)

        ' Yaw bins run 0 to 71; 72 or 73 can occur only at the upper edge, and they wrap to 0 or
        ' 1. The roll checks do the same at 36 and 37.
        If indice_yaw_inferior = 72 Then indice_yaw_inferior = 0
        If indice_yaw_inferior = 73 Then indice_yaw_inferior = 1

        If indice_roll_inferior = 36 Then indice_roll_inferior = 0
        If indice_roll_inferior = 37 Then indice_roll_inferior = 1

        ' The superior index can reach 72 for yaw and 36 for roll, so any table indexed by it
        ' needs those slots.
        indice_yaw_superior = indice_yaw_inferior + 1
        indice_roll_superior = indice_roll_inferior + 1
    End Sub

#Region "Getters and Setters ----------------------------------------------------------------------"
    ''' <summary>
    ''' These getters have no declared return type, so they return Object under Option Strict Off.
    ''' </summary>
    Function getUbicacion()
        Return ubicacion
    End Function
    Function getUbicacionX()
        Return ubicacion.x
    End Function
    Function getUbicacionY()
        Return ubicacion.y
    End Function
    Function getUbicacionZ()
        Return ubicacion.z
    End Function
    Function getRotacion_z()
        Return rotacion_z
    End Function

    ''' <summary>
    ''' Wraps the angle once into [-180, 180]: 270 becomes -90 and -200 becomes 160, while inputs
    ''' beyond ±540 stay outside that range. The x and y setters do not wrap.
    ''' </summary>
    Sub setRotacion_z(ByVal d As Double)
        If d > 180 Then
            d = d - 360
        ElseIf d < -180 Then
            d = d + 360
        End If
        rotacion_z = d
    End Sub

    Function getRotacion_y()
        Return rotacion_y
    End Function
    Sub setRotacion_y(ByVal d As Double)
        rotacion_y = d
    End Sub
    Function getRotacion_x()
        Return rotacion_x
    End Function
    Sub setRotacion_x(ByVal d As Double)
        rotacion_x = d
    End Sub

    Sub setUbicacion(ByVal x As Double, ByVal y As Double, ByVal z As Double)
        ubicacion.x = x
        ubicacion.y = y
        ubicacion.z = z
    End Sub
    ''' <summary>
    ''' Copies the three components into the existing `ubicacion` instead of storing `p` itself.
    ''' </summary>
    Sub setUbicacion(ByVal p As punto3d)
        ubicacion.x = p.x
        ubicacion.y = p.y
        ubicacion.z = p.z
    End Sub
    Sub setUbicacion_Z(ByVal z_ As Double)
        ubicacion.z = z_
    End Sub

    Sub setUbicacion_Y(ByVal y_ As Double)
        ubicacion.y = y_
    End Sub

    Sub setUbicacion_X(ByVal x_ As Double)
        ubicacion.x = x_
    End Sub
#End Region ':::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
End Class
