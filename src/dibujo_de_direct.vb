' Holds a drawing made of 3D line segments and places it in space through a scale, a rotation
' about Z and a translation. Lines sit in a 1-based array with a separate count: añade_linea
' appends, and resetDrawing empties the count and restores the default transform. actualizarPuntos
' turns each live line's stored vertices into transformed endpoints p1 and p2, using rotar_en_z.
' The setters only store values, so actualizarPuntos must be rerun after any of them. estado is an
' on/off flag that is only stored and read back here.
Imports QuickFont

Public Class Dibujo_de_direct

    '----------variables para desplazar el dibujo  -----
    Private estado As Boolean = False
    ''' <summary>
    ''' Offset added to every endpoint after scaling and rotation.
    ''' </summary>
    Public ubicacion As punto3d
    Private rotacion_z As Double = 0.0
    ''' <summary>
    ''' The initial 2.0 is replaced by 1 when the constructor calls resetDrawing.
    ''' </summary>
    Private scale As Double = 2.0
    '----- fin de variables para desplazar el dibujo  -----


    Public numero_de_lineas As Integer = 0
    Public Shared numero_maximo_de_lineas As Integer = 1000000
    ''' <summary>
    ''' Slot 0 is never used; live lines occupy slots 1 to numero_de_lineas.
    ''' </summary>
    Public linea(numero_maximo_de_lineas) As Linea
    Public mesh As MeshDirect
    Public Function isOn()
        Return estado
    End Function
    Public Sub setOn(ByVal bool As Boolean)
        estado = bool
    End Sub
    Public Sub setScale(ByVal sca As Double)
        scale = sca
    End Sub

    Public Sub setRotationZ(ByVal rot As Double)
        rotacion_z = rot
    End Sub

    Public Function getRotationZ()
        Return rotacion_z
    End Function

    Function getScale()
        Return scale
    End Function

    ''' <summary>
    ''' Sets the count directly. actualizarPuntos then reads slots 1 to n, so each of those slots
    ''' must already hold a Linea.
    ''' </summary>
    Public Sub setNumeroDeLineas(ByVal n As Integer)
        numero_de_lineas = n
    End Sub

    Public Sub New()
        Dim i As Integer
        ubicacion = New punto3d
        numero_de_lineas = 0
        mesh = New MeshDirect

        ' Only slots 1 to 100 get Linea objects here; later slots are created by añade_linea.
        For i = 1 To 100
            linea(i) = New Linea
        Next

        'esto para poner un dibujo de direct de ejemplo.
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
        linea(4).vertice1.y = 0.25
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

        linea(8).vertice1.x = 0.025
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

        ' This sets the count back to 0 and the scale to 1, so the sample lines stay in slots 1 to
        ' 10 but are not counted, and a new instance starts empty.
        resetDrawing()

    End Sub

    ''' <summary>
    ''' Array contents are left in place. The count alone decides which lines are live, and
    ''' añade_linea replaces each slot it reuses with a new Linea.
    ''' </summary>
    Public Sub resetDrawing()
        numero_de_lineas = 0
        ubicacion.x = 0.0
        ubicacion.y = 0.0
        ubicacion.z = 0.0
        rotacion_z = 0.0
        scale = 1
        mesh.resetMesh()
    End Sub

    ''' <summary>
    ''' Appends at the slot after the current count, so the first call after a reset writes slot 1.
    ''' No layer is set here.
    ''' </summary>
    Public Sub añade_linea(ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double)
        numero_de_lineas += 1
        linea(numero_de_lineas) = New Linea
        With linea(numero_de_lineas)
            .vertice1.x = x
            .vertice1.y = y
            .vertice1.z = z
            .vertice2.x = x1
            .vertice2.y = y1
            .vertice2.z = z1
        End With

    End Sub
    ''' <summary>
    ''' Same append as the overload above, but also records the layer name on the new line.
    ''' </summary>
    Public Sub añade_linea(ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal layer_ As String)
        numero_de_lineas += 1
        linea(numero_de_lineas) = New Linea
        With linea(numero_de_lineas)
            .vertice1.x = x
            .vertice1.y = y
            .vertice1.z = z
            .vertice2.x = x1
            .vertice2.y = y1
            .vertice2.z = z1
            .layer = layer_
        End With

    End Sub
    ''' <summary>
    ''' Builds p1 and p2 from vertice1 and vertice2 by scaling, then rotating about Z, then
    ''' translating. Because translation comes last, ubicacion itself is neither scaled nor rotated.
    ''' Example: vertex (0.3, 0, 0) with scale 2, rotation 0 and ubicacion (1, 2, 0) becomes (0.6,
    ''' 0, 0) and then (1.6, 2, 0).
    ''' </summary>
    Public Sub actualizarPuntos()
        Dim i As Integer
        For i = 1 To numero_de_lineas
            With linea(i)
                .p1.x = .vertice1.x * scale
                .p1.y = .vertice1.y * scale
                .p1.z = .vertice1.z * scale

                .p2.x = .vertice2.x * scale
                .p2.y = .vertice2.y * scale
                .p2.z = .vertice2.z * scale

                .p1 = rotar_en_z(.p1, rotacion_z)
                .p2 = rotar_en_z(.p2, rotacion_z)

                'ubicación del dibujo
                .p1.x = .p1.x + ubicacion.x
                .p1.y = .p1.y + ubicacion.y
                .p1.z = .p1.z + ubicacion.z

                .p2.x = .p2.x + ubicacion.x
                .p2.y = .p2.y + ubicacion.y
                .p2.z = .p2.z + ubicacion.z
            End With
        Next
    End Sub
    ''' <summary>
    ''' Works on a new punto3d. X and Y are rebuilt from the point's polar angle plus the converted
    ''' angle, at the same radius, and Z is unchanged.
    ''' </summary>
    Private Function rotar_en_z(ByVal p__ As punto3d, ByVal angulo As Double)
        Dim radio As Double, angulo_origen As Double, nuevo_angulo As Double
        Dim p1 As punto3d

        p1 = New punto3d
        p1.x = p__.x
        p1.y = p__.y
        p1.z = p__.z

        ' With a zero angle the copy is returned as is.
        If angulo = 0 Then
            Return p1
        End If

        ' A point on the Z axis has no direction in the XY plane to rotate, so it is returned
        ' unchanged.
        If p1.y = 0 And p1.x = 0 Then
            Return p1
        End If

        ' Both points share p1.z, so only X and Y contribute to the radius.
        radio = distancia3d(p1.x, p1.y, p1.z, 0.0, 0.0, p1.z)

        angulo_origen = Math.Atan2(p1.y, p1.x)
        nuevo_angulo = radian(angulo) + angulo_origen

        p1.x = radio * Math.Cos(nuevo_angulo)
        p1.y = radio * Math.Sin(nuevo_angulo)

        Return p1
    End Function
    ''' <summary>
    ''' Only stores the offset; endpoints move on the next actualizarPuntos.
    ''' </summary>
    Public Sub setUbicacionXYZ(ByVal x As Double, ByVal y As Double, ByVal z As Double)
        ubicacion.x = x
        ubicacion.y = y
        ubicacion.z = z
    End Sub

    Public Sub setUbicacion_X(ByVal valor As Double)
        ubicacion.x = valor
    End Sub
    Public Sub setUbicacion_Y(ByVal valor As Double)
        ubicacion.y = valor
    End Sub
    Public Sub setUbicacion_Z(ByVal valor As Double)
        ubicacion.z = valor
    End Sub
End Class
