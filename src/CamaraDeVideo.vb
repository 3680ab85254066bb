' Keeps a 3D camera as two points, a position (ubicacion) and a point it looks at (apunta), and
' changes them for navigation: moving forward, panning sideways or up, zooming along the line of
' sight or toward a screen point, and orbiting around the target. Most movement methods first
' measure the camera-to-target distance or the pitch of the line of sight. They then pick a step
' size or behaviour from fixed bands, so the same input moves further when the camera is far away.
' Shared fields, common to every instance, hold a pending position/target pair with a flag that
' callers set, read and clear, plus five position/target memory slots. Geometry helpers come from
' calculador, and screen-to-world conversion comes from Util.
Imports System.Math
Imports OpenTK

Public Class CamaraDeVideo
    ''' <summary>
    ''' Position of the eye; it is public, so any code can change it without going through the
    ''' setters below.
    ''' </summary>
    Public ubicacion As punto3d
    ''' <summary>
    ''' Point looked at; pan and forward moves shift it together with ubicacion so the view
    ''' direction is kept, while zoomIn, zoomOut and the rotations leave it fixed.
    ''' </summary>
    Public apunta As punto3d
    ''' <summary>
    ''' Current interaction mode; setModo stores any integer without checking it against the MODO_
    ''' values.
    ''' </summary>
    Private modo As Integer
    ''' <summary>
    ''' Mode codes; they are Shared fields rather than constants, so any code can reassign them.
    ''' </summary>
    Public Shared MODO_NORMAL_ROTACION As Integer = 0
    Public Shared MODO_DRAGGED As Integer = 1
    ''' <summary>
    ''' Zoom-type codes 0 and 1, reassignable in the same way.
    ''' </summary>
    Public Shared TIPO_DE_ZOOM_SIMPLE As Integer = 0
    Public Shared TIPO_DE_ZOOM_DIRECCIONAL As Integer = 1
    ''' <summary>
    ''' Pending destination shared by every instance; setApunta_y_Ubicacion_a_la_que_hay_que_ir
    ''' fills it together with the position below and the flag hay_que_ir.
    ''' </summary>
    Private Shared punto_al_que_hay_que_ir_APUNTA As New punto3d
    Private Shared punto_al_que_hay_que_ir_UBICACION As New punto3d
    ''' <summary>
    ''' Becomes True when a pending destination is stored; only setHayQueIr puts it back, so whoever
    ''' consumes the destination has to reset it.
    ''' </summary>
    Private Shared hay_que_ir As Boolean = False
    ''' <summary>
    ''' Five shared position slots that sit beside the five apuntaMemoria slots below; each starts
    ''' as a new punto3d, so none is Nothing.
    ''' </summary>
    Public Shared ubicacionMemoria1 As New punto3d
    Public Shared ubicacionMemoria2 As New punto3d
    Public Shared ubicacionMemoria3 As New punto3d
    Public Shared ubicacionMemoria4 As New punto3d
    Public Shared ubicacionMemoria5 As New punto3d
    Public Shared apuntaMemoria1 As New punto3d
    Public Shared apuntaMemoria2 As New punto3d
    Public Shared apuntaMemoria3 As New punto3d
    Public Shared apuntaMemoria4 As New punto3d
    Public Shared apuntaMemoria5 As New punto3d

    ''' <summary>
    ''' Starts 30 units from the origin, at a pitch of about 19.5 above the horizontal, in normal
    ''' rotation mode.
    ''' </summary>
    Public Sub New()
        modo = MODO_NORMAL_ROTACION
        ubicacion = New punto3d
        apunta = New punto3d
        ubicacion.x = -20
        ubicacion.y = -20
        ubicacion.z = 10
        apunta.x = 0
        apunta.y = 0
        apunta.z = 0
    End Sub

    ''' <summary>
    ''' Copies the coordinates one by one into the shared destination points instead of keeping the
    ''' arguments, so later changes to pApunta or pUbicacion do not alter the stored destination.
    ''' The flag is raised only after both points are written.
    ''' </summary>
    Public Shared Sub setApunta_y_Ubicacion_a_la_que_hay_que_ir(ByVal pApunta As punto3d, ByVal pUbicacion As punto3d)
        punto_al_que_hay_que_ir_APUNTA.x = pApunta.x
        punto_al_que_hay_que_ir_APUNTA.y = pApunta.y
        punto_al_que_hay_que_ir_APUNTA.z = pApunta.z

        punto_al_que_hay_que_ir_UBICACION.x = pUbicacion.x
        punto_al_que_hay_que_ir_UBICACION.y = pUbicacion.y
        punto_al_que_hay_que_ir_UBICACION.z = pUbicacion.z

        hay_que_ir = True
    End Sub

    ''' <summary>
    ''' No return type is declared, so callers receive the shared destination target as Object.
    ''' </summary>
    Public Shared Function getPuntoAlQueHayQueIrApunta()
        Return punto_al_que_hay_que_ir_APUNTA
    End Function

    Public Shared Function getPuntoAlQueHayQueIrUbicacion()
        Return punto_al_que_hay_que_ir_UBICACION
    End Function

    ''' <summary>
    ''' Returns the pending flag boxed as Object.
    ''' </summary>
    Public Shared Function getHayQueIr()
        Return hay_que_ir
    End Function

    Public Shared Sub setHayQueIr(ByVal b As Boolean)
        hay_que_ir = b
    End Sub

    ''' <summary>
    ''' Returns apunta as Object; setObjetivo writes its coordinates in place rather than replacing
    ''' the point.
    ''' </summary>
    Public Function getObjetivo()
        Return Me.apunta
    End Function

    Public Sub setObjetivo(ByVal x As Double, ByVal y As Double, ByVal z As Double)
        apunta.x = x
        apunta.y = y
        apunta.z = z
    End Sub

    Public Function getModo()
        Return modo
    End Function

    Public Sub setModo(ByVal i As Integer)
        modo = i
    End Sub

    Public Function getUbicacion()
        Return Me.ubicacion
    End Function

    Public Sub setUbicacionXYZ(ByVal x As Double, ByVal y As Double, ByVal z As Double)
        Me.ubicacion.x = x
        Me.ubicacion.y = y
        Me.ubicacion.z = z
    End Sub


    ''' <summary>
    ''' Moves the camera forward (positive valor) or back (zero or negative) by a fixed 5 units of
    ''' the normalized view direction when the line of sight is no steeper than 70 from horizontal;
    ''' steeper views switch to zoomIn or zoomOut. Only the sign of valor matters. The step is
    ''' applied to x and y of both points with z untouched, so the ground distance covered is 5
    ''' times the cosine of the pitch, and the height never changes here.
    ''' </summary>
    Public Sub avanzar(ByVal valor As Double)
        'comprobar que  no este mirando hacia arriba
        Dim angulo_respecto_a_la_horizontal As Double
        Dim PATO As punto3d = New punto3d
        ' Vector from the target to the camera; only its horizontal length is used below.
        PATO.x = (-(apunta.x - Me.ubicacion.x))
        PATO.y = (-(apunta.y - Me.ubicacion.y))
        PATO.z = (-(apunta.z - Me.ubicacion.z))

        ' This 3D distance is discarded: the next line replaces it with the horizontal length of
        ' the same offset.
        Dim cateto As Double = calculador.distancia_3d(apunta.x, apunta.y, apunta.z, ubicacion.x, ubicacion.y, apunta.z)
        cateto = Sqrt(PATO.x * PATO.x + PATO.y * PATO.y)

        Dim hipotenusa As Double = calculador.distancia_3d(apunta, ubicacion)
        ' cateto/hipotenusa lies between 0 and 1, so Acos gives a pitch between 0 and pi/2 before
        ' calculador.sexagesimal converts it. Example with the starting camera (-20,-20,10)
        ' looking at the origin: horizontal 28.28, full 30, ratio 0.943, pitch about 19.5, below
        ' 70, so the camera translates. If camera and target coincide, the ratio is NaN, the
        ' comparison below is False and the zoom branch runs.
        angulo_respecto_a_la_horizontal = Acos(cateto / hipotenusa)
        angulo_respecto_a_la_horizontal = calculador.sexagesimal(angulo_respecto_a_la_horizontal)
        angulo_respecto_a_la_horizontal = Abs(angulo_respecto_a_la_horizontal)
        Dim angulo_maximo_bajar As Double = 70


        If angulo_respecto_a_la_horizontal <= angulo_maximo_bajar Then
            Dim Fact As Double
            Dim Signo_factor As Double
            ' A valor of exactly zero falls into the negative branch and moves backward.
            If valor > 0 Then
                Signo_factor = 1
            Else
                Signo_factor = -1
            End If

            Fact = 5
            PATO = New punto3d
            PATO.x = apunta.x - Me.ubicacion.x
            PATO.y = apunta.y - Me.ubicacion.y
            PATO.z = apunta.z - Me.ubicacion.z
            ' In the example above, the unit direction is about (0.667, 0.667, -0.333), so both
            ' points move by about (3.33, 3.33) in x and y.
            PATO = calculador.normalizaVector(PATO)
            Me.ubicacion.x = Me.ubicacion.x + PATO.x * Fact * Signo_factor
            Me.ubicacion.y = Me.ubicacion.y + PATO.y * Fact * Signo_factor
            apunta.x = apunta.x + PATO.x * Fact * Signo_factor
            apunta.y = apunta.y + PATO.y * Fact * Signo_factor
        Else
            If valor > 0 Then
                Me.zoomIn()
            Else
                Me.zoomOut()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Pans both points sideways, perpendicular to the horizontal view direction, so the view
    ''' direction and height stay the same. The magnitude of valor scales the step. The per-unit
    ''' step shrinks with the camera-to-target distance: 2.5 at 50 or more, 0.5 from 10 to under 50,
    ''' 0.1 above 2 to under 10, and 0.01 at 2 or less. It is 1 only at 10000000 or beyond, or when
    ''' the distance is NaN.
    ''' </summary>
    Public Sub arrastrar_camara_horizontalmente(ByVal valor As Double)

        Dim vector_perpendicular As punto3d = New punto3d
        vector_perpendicular.x = apunta.x - Me.ubicacion.x
        vector_perpendicular.y = apunta.y - Me.ubicacion.y
        vector_perpendicular.z = apunta.z - ubicacion.z
        ' The view vector is turned by 90 through calculador.rotar_en_z; its z is then ignored.
        vector_perpendicular = calculador.rotar_en_z(vector_perpendicular, 90)
        Dim modulo_dp As Double
        modulo_dp = Sqrt(vector_perpendicular.x * vector_perpendicular.x + vector_perpendicular.y * vector_perpendicular.y)
        ' Normalizes using only x and y, so the sideways step has length exactly
        ' factor_de_multiplicacion; this needs a line of sight that is not vertical, since a
        ' vertical one makes modulo_dp zero.
        vector_perpendicular.x = vector_perpendicular.x / modulo_dp
        vector_perpendicular.y = vector_perpendicular.y / modulo_dp
        Dim medidafactormultiplicacion As Double
        Dim factor_de_multiplicacion As Double

        medidafactormultiplicacion = calculador.distancia_3d(ubicacion, apunta)
        If (medidafactormultiplicacion < 10000000) And (medidafactormultiplicacion >= 50) Then
            factor_de_multiplicacion = 2.5
        ElseIf (medidafactormultiplicacion < 50) And (medidafactormultiplicacion >= 10) Then
            factor_de_multiplicacion = 0.5
        ElseIf (medidafactormultiplicacion < 10) And (medidafactormultiplicacion > 2) Then
            factor_de_multiplicacion = 0.1
        ElseIf (medidafactormultiplicacion <= 2) Then
            factor_de_multiplicacion = 0.01
        Else
            factor_de_multiplicacion = 1
        End If
        ' Example: a camera 30 from the target gives 0.5, and with valor 4 both points move 2
        ' units sideways.
        factor_de_multiplicacion = factor_de_multiplicacion * valor

        Me.ubicacion.x = Me.ubicacion.x + vector_perpendicular.x * factor_de_multiplicacion
        Me.ubicacion.y = Me.ubicacion.y + vector_perpendicular.y * factor_de_multiplicacion
        apunta.x = apunta.x + vector_perpendicular.x * factor_de_multiplicacion
        apunta.y = apunta.y + vector_perpendicular.y * factor_de_multiplicacion

    End Sub

    ''' <summary>
    ''' Reports whether p is in front of the camera. It compares p's distance to the camera with its
    ''' distance to a point 0.1 behind the camera; v points from the target back past the camera, so
    ''' that auxiliary point lies opposite the view direction. p counts as in front when it is
    ''' strictly closer to the camera, which puts the dividing plane perpendicular to the view, 0.05
    ''' behind the camera. Ties return False, and the Boolean comes back boxed as Object.
    ''' </summary>
    Public Function isPuntoDelante(ByVal p As punto3d)
        Dim dd As Double '  distancia destino

        Dim v As punto3d = New punto3d
        v.x = Me.ubicacion.x - Me.apunta.x
        v.y = Me.ubicacion.y - Me.apunta.y
        v.z = Me.ubicacion.z - Me.apunta.z
        v = calculador.normalizaVectorConLargo(v, 0.1)
        Dim haciaDonde_mira_la_camara As punto3d
        haciaDonde_mira_la_camara = New punto3d
        haciaDonde_mira_la_camara.x = Me.ubicacion.x + v.x
        haciaDonde_mira_la_camara.y = Me.ubicacion.y + v.y
        haciaDonde_mira_la_camara.z = Me.ubicacion.z + v.z

        dd = calculador.distancia_3d(Me.ubicacion, p)
        Dim d2 As Double
        d2 = calculador.distancia_3d(haciaDonde_mira_la_camara, p)
        ' Example: camera at the origin looking at (10,0,0), so the auxiliary point is (-0.1,0,0);
        ' p = (5,0,0) gives 5 < 5.1, True, while p = (-1,0,0) gives 1 > 0.9, False.
        If dd < d2 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Shifts camera and target together by one unit along the ray from the camera toward the world
    ''' point under screen pixel p_, as returned by Util.ScreenToWorld with depth argument 1, so the
    ''' view direction is unchanged. The whole move is skipped if the new camera height would leave
    ''' the range 0 to 100.
    ''' </summary>
    Public Sub zoomInAPunto(ByVal p_ As Point)
        Dim near As New Vector2(CSng(p_.X), CSng(p_.Y))


        Dim res As Vector3
        res = Util.ScreenToWorld(near, 1)


        Dim v As punto3d = New punto3d
        v.x = res.X - ubicacion.x
        v.y = res.Y - ubicacion.y
        v.z = res.Z - ubicacion.z
        v = calculador.normalizaVector(v)

        Dim futura_altura As Double
        ' The normalized vector is applied with its axes remapped: its y goes into height here,
        ' and below its negated z goes into y.
        futura_altura = ubicacion.z + v.y
        ' Checking before moving means either both points move or neither does; a height of
        ' exactly 0 or 100 is still allowed.
        If futura_altura < 0 Or futura_altura > 100 Then
            Exit Sub
        End If

        ubicacion.x = ubicacion.x + v.x
        ubicacion.y = ubicacion.y - v.z
        ubicacion.z = ubicacion.z + v.y

        apunta.x = apunta.x + v.x
        apunta.y = apunta.y - v.z
        apunta.z = apunta.z + v.y

    End Sub

    ''' <summary>
    ''' Mirror of zoomInAPunto: both points step one unit away from the screen point's world
    ''' position, along the same remapped axes and under the same 0-to-100 height limit.
    ''' </summary>
    Public Sub zoomOutAPunto(ByVal p_ As Point)

        Dim near As New Vector2(CSng(p_.X), CSng(p_.Y))

        Dim res As Vector3
        res = Util.ScreenToWorld(near, 1)

        Dim v As punto3d = New punto3d
        v.x = res.X - ubicacion.x
        v.y = res.Y - ubicacion.y
        v.z = res.Z - ubicacion.z
        v = calculador.normalizaVector(v)

        Dim futura_altura As Double
        futura_altura = ubicacion.z - v.y
        If futura_altura < 0 Or futura_altura > 100 Then
            Exit Sub
        End If

        ubicacion.x = ubicacion.x - v.x
        ubicacion.y = ubicacion.y + v.z
        ubicacion.z = ubicacion.z - v.y

        apunta.x = apunta.x - v.x
        apunta.y = apunta.y + v.z
        apunta.z = apunta.z - v.y

    End Sub

    ''' <summary>
    ''' With the line of sight at most 45 from horizontal, both points rise or fall by a
    ''' distance-banded step times valor, keeping the view direction. When the view is steeper, both
    ''' points instead move horizontally along the view's ground direction: forward when the target
    ''' is below the camera, backward when it is above. The pitch is measured exactly as in avanzar.
    ''' </summary>
    Public Sub arrastrar_camara_verticalmente(ByVal valor As Double) ' rotar la camara en sentido vertical
        'comprobar que  no este mirando hacia arriba
        Dim angulo_respecto_a_la_horizontal As Double
        Dim PATO As punto3d = New punto3d
        PATO.x = (-(apunta.x - Me.ubicacion.x))
        PATO.y = (-(apunta.y - Me.ubicacion.y))
        PATO.z = (-(apunta.z - Me.ubicacion.z))

        Dim cateto As Double = calculador.distancia_3d(apunta.x, apunta.y, apunta.z, ubicacion.x, ubicacion.y, apunta.z)
        cateto = Sqrt(PATO.x * PATO.x + PATO.y * PATO.y)

        Dim hipotenusa As Double = calculador.distancia_3d(apunta, ubicacion)
        angulo_respecto_a_la_horizontal = Acos(cateto / hipotenusa)
        angulo_respecto_a_la_horizontal = calculador.sexagesimal(angulo_respecto_a_la_horizontal)
        angulo_respecto_a_la_horizontal = Abs(angulo_respecto_a_la_horizontal)
        Dim angulo_maximo_bajar As Double = 45

        If angulo_respecto_a_la_horizontal <= angulo_maximo_bajar Then

            Dim medidafactormultiplicacion As Double
            Dim factor_de_multiplicacion As Double

            medidafactormultiplicacion = calculador.distancia_3d(ubicacion, apunta)
            ' Bands for the vertical lift: 2.5, 0.5, 0.1 and 0.01 from far to near, and 1 at
            ' 10000000 or more.
            If (medidafactormultiplicacion < 10000000) And (medidafactormultiplicacion >= 50) Then
                factor_de_multiplicacion = 2.5
            ElseIf (medidafactormultiplicacion < 50) And (medidafactormultiplicacion >= 10) Then
                factor_de_multiplicacion = 0.5
            ElseIf (medidafactormultiplicacion < 10) And (medidafactormultiplicacion > 2) Then
                factor_de_multiplicacion = 0.1
            ElseIf (medidafactormultiplicacion <= 2) Then
                factor_de_multiplicacion = 0.01
            Else
                factor_de_multiplicacion = 1
            End If

            factor_de_multiplicacion = factor_de_multiplicacion * valor


            ' Camera and target z move by the same amount, so the view direction does not change.
            Me.ubicacion.z = Me.ubicacion.z + factor_de_multiplicacion
            apunta.z = apunta.z + factor_de_multiplicacion
        Else
            PATO = New punto3d
            PATO.x = apunta.x - Me.ubicacion.x
            PATO.y = apunta.y - Me.ubicacion.y
            PATO.z = apunta.z - Me.ubicacion.z

            ' Horizontal unit vector of the view; here the pitch is above 45, so its length is
            ' non-zero unless the view is exactly vertical.
            Dim modul_PATO As Double = Sqrt(PATO.x * PATO.x + PATO.y * PATO.y)
            PATO.x = PATO.x / modul_PATO
            PATO.y = PATO.y / modul_PATO

            Dim medidafactormultiplicacion As Double
            Dim factor_de_multiplicacion As Double

            medidafactormultiplicacion = calculador.distancia_3d(ubicacion, apunta)
            ' These bands differ from the lift above: 2.5 at 50 or more, 1 from 10 to under 50,
            ' 0.25 below 10, and 1 at 10000000 or more.
            If (medidafactormultiplicacion < 10000000) And (medidafactormultiplicacion >= 50) Then
                factor_de_multiplicacion = 2.5
            ElseIf (medidafactormultiplicacion < 50) And (medidafactormultiplicacion >= 10) Then
                factor_de_multiplicacion = 1
            ElseIf (medidafactormultiplicacion < 10) And (medidafactormultiplicacion > 2) Then
                factor_de_multiplicacion = 0.25
            ElseIf (medidafactormultiplicacion <= 2) Then
                factor_de_multiplicacion = 0.25
            Else
                factor_de_multiplicacion = 1
            End If

            Dim Signo_Fact As Double
            Signo_Fact = 1
            ' Example: a camera at (0,0,50) looking at (10,0,0) has a pitch of about 78.7 and a
            ' distance of 51, so the factor is 2.5; valor 2 moves both points +5 in x.
            If apunta.z > ubicacion.z Then
                Signo_Fact = -1
            End If

            factor_de_multiplicacion = factor_de_multiplicacion * valor
            Me.ubicacion.x = Me.ubicacion.x + PATO.x * factor_de_multiplicacion * Signo_Fact
            Me.ubicacion.y = Me.ubicacion.y + PATO.y * factor_de_multiplicacion * Signo_Fact
            apunta.x = apunta.x + PATO.x * factor_de_multiplicacion * Signo_Fact
            apunta.y = apunta.y + PATO.y * factor_de_multiplicacion * Signo_Fact
        End If
    End Sub

    ''' <summary>
    ''' Sideways pan like arrastrar_camara_horizontalmente, but only the sign of valor is used (zero
    ''' counts as negative), and the steps are larger: 5, 2, 0.5 and 0.5 from far to near, and 2 at
    ''' 10000000 or more or when the distance is NaN.
    ''' </summary>
    Public Sub arrastrar_camara_horizontalmenteRESPALDO(ByVal valor As Double)
        Dim Signo_factor As Double
        If valor > 0 Then
            Signo_factor = 1
        Else
            Signo_factor = -1
        End If

        Dim vector_perpendicular As punto3d = New punto3d
        vector_perpendicular.x = apunta.x - Me.ubicacion.x
        vector_perpendicular.y = apunta.y - Me.ubicacion.y
        vector_perpendicular.z = apunta.z - Me.ubicacion.z
        vector_perpendicular = calculador.rotar_en_z(vector_perpendicular, 90)
        Dim modulo_dp As Double
        modulo_dp = Sqrt(vector_perpendicular.x * vector_perpendicular.x + vector_perpendicular.y * vector_perpendicular.y)
        vector_perpendicular.x = vector_perpendicular.x / modulo_dp
        vector_perpendicular.y = vector_perpendicular.y / modulo_dp
        Dim medidafactormultiplicacion As Double
        Dim factor_de_multiplicacion As Double

        medidafactormultiplicacion = calculador.distancia_3d(ubicacion, apunta)
        If (medidafactormultiplicacion < 10000000) And (medidafactormultiplicacion >= 50) Then
            factor_de_multiplicacion = 5
        ElseIf (medidafactormultiplicacion < 50) And (medidafactormultiplicacion >= 10) Then
            factor_de_multiplicacion = 2
        ElseIf (medidafactormultiplicacion < 10) And (medidafactormultiplicacion > 2) Then
            factor_de_multiplicacion = 0.5
        ElseIf (medidafactormultiplicacion <= 2) Then
            factor_de_multiplicacion = 0.5
        Else
            factor_de_multiplicacion = 2
        End If

        Me.ubicacion.x = Me.ubicacion.x + vector_perpendicular.x * Signo_factor * factor_de_multiplicacion
        Me.ubicacion.y = Me.ubicacion.y + vector_perpendicular.y * Signo_factor * factor_de_multiplicacion
        apunta.x = apunta.x + vector_perpendicular.x * Signo_factor * factor_de_multiplicacion
        apunta.y = apunta.y + vector_perpendicular.y * Signo_factor * factor_de_multiplicacion
    End Sub

    ''' <summary>
    ''' Same 45 split as arrastrar_camara_verticalmente, but it uses only the sign of valor, with
    ''' steps of 5, 2, 0.5 and 0.5 (2 at 10000000 or more) in both branches. In the steep branch,
    ''' the sign of valor and the target-above test multiply, so looking up reverses the ground
    ''' move.
    ''' </summary>
    Public Sub arrastrar_camara_verticalmenteRESPALDO(ByVal valor As Double) ' rotar la camara en sentido vertical
        'comprobar que  no este mirando hacia arriba
        Dim angulo_respecto_a_la_horizontal As Double
        Dim PATO As punto3d = New punto3d
        PATO.x = (-(apunta.x - Me.ubicacion.x))
        PATO.y = (-(apunta.y - Me.ubicacion.y))
        PATO.z = (-(apunta.z - Me.ubicacion.z))

        Dim cateto As Double = calculador.distancia_3d(apunta.x, apunta.y, apunta.z, ubicacion.x, ubicacion.y, apunta.z)
        cateto = Sqrt(PATO.x * PATO.x + PATO.y * PATO.y)

        Dim hipotenusa As Double = calculador.distancia_3d(apunta, ubicacion)
        angulo_respecto_a_la_horizontal = Acos(cateto / hipotenusa)
        angulo_respecto_a_la_horizontal = calculador.sexagesimal(angulo_respecto_a_la_horizontal)
        angulo_respecto_a_la_horizontal = Abs(angulo_respecto_a_la_horizontal)
        Dim angulo_maximo_bajar As Double = 45

        If angulo_respecto_a_la_horizontal <= angulo_maximo_bajar Then
            Dim Signo_factor As Double
            If valor > 0 Then
                Signo_factor = 1
            Else
                Signo_factor = -1
            End If

            Dim medidafactormultiplicacion As Double
            Dim factor_de_multiplicacion As Double

            medidafactormultiplicacion = calculador.distancia_3d(ubicacion, apunta)
            If (medidafactormultiplicacion < 10000000) And (medidafactormultiplicacion >= 50) Then
                factor_de_multiplicacion = 5
            ElseIf (medidafactormultiplicacion < 50) And (medidafactormultiplicacion >= 10) Then
                factor_de_multiplicacion = 2
            ElseIf (medidafactormultiplicacion < 10) And (medidafactormultiplicacion > 2) Then
                factor_de_multiplicacion = 0.5
            ElseIf (medidafactormultiplicacion <= 2) Then
                factor_de_multiplicacion = 0.5
            Else
                factor_de_multiplicacion = 2
            End If

            Me.ubicacion.z = Me.ubicacion.z + factor_de_multiplicacion * Signo_factor
            apunta.z = apunta.z + factor_de_multiplicacion * Signo_factor
        Else
            Dim Signo_Fact As Double
            If valor > 0 Then
                Signo_Fact = 1
            Else
                Signo_Fact = -1
            End If

            PATO = New punto3d
            PATO.x = apunta.x - Me.ubicacion.x
            PATO.y = apunta.y - Me.ubicacion.y
            PATO.z = apunta.z - Me.ubicacion.z

            Dim modul_PATO As Double = Sqrt(PATO.x * PATO.x + PATO.y * PATO.y)
            PATO.x = PATO.x / modul_PATO
            PATO.y = PATO.y / modul_PATO

            Dim medidafactormultiplicacion As Double
            Dim factor_de_multiplicacion As Double

            medidafactormultiplicacion = calculador.distancia_3d(ubicacion, apunta)
            If (medidafactormultiplicacion < 10000000) And (medidafactormultiplicacion >= 50) Then
                factor_de_multiplicacion = 5
            ElseIf (medidafactormultiplicacion < 50) And (medidafactormultiplicacion >= 10) Then
                factor_de_multiplicacion = 2
            ElseIf (medidafactormultiplicacion < 10) And (medidafactormultiplicacion > 2) Then
                factor_de_multiplicacion = 0.5
            ElseIf (medidafactormultiplicacion <= 2) Then
                factor_de_multiplicacion = 0.5
            Else
                factor_de_multiplicacion = 2
            End If

            Dim Signo_Fact_ As Double
            Signo_Fact_ = 1
            If apunta.z > ubicacion.z Then
                Signo_Fact_ = -1
            End If

            Me.ubicacion.x = Me.ubicacion.x + PATO.x * Signo_Fact * factor_de_multiplicacion * Signo_Fact_
            Me.ubicacion.y = Me.ubicacion.y + PATO.y * Signo_Fact * factor_de_multiplicacion * Signo_Fact_
            apunta.x = apunta.x + PATO.x * Signo_Fact * factor_de_multiplicacion * Signo_Fact_
            apunta.y = apunta.y + PATO.y * Signo_Fact * factor_de_multiplicacion * Signo_Fact_
        End If
    End Sub

    ''' <summary>
    ''' Moves only the camera toward the fixed target, so the distance shrinks and the view
    ''' direction is kept. Steps by distance are 5 at 50 or more, 2 from 10 to under 50, 1 above 2
    ''' to under 10, and none at 2 or less. Starting above 2, the camera therefore stops with the
    ''' distance between 1 and 2; for example, 2.5 steps to 1.5 and then stays. There is no height
    ''' check.
    ''' </summary>
    Public Sub zoomIn()
        Dim PATO As punto3d = New punto3d
        PATO.x = apunta.x - Me.ubicacion.x
        PATO.y = apunta.y - Me.ubicacion.y
        PATO.z = apunta.z - Me.ubicacion.z
        PATO = calculador.normalizaVector(PATO)
        Dim factorZoomMultiplicador As Double
        Dim medidafactormultiplicacion As Double
        medidafactormultiplicacion = calculador.distancia_3d(ubicacion, apunta)
        If (medidafactormultiplicacion < 10000000) And (medidafactormultiplicacion >= 50) Then
            factorZoomMultiplicador = 5
        ElseIf (medidafactormultiplicacion < 50) And (medidafactormultiplicacion >= 10) Then
            factorZoomMultiplicador = 2
        ElseIf (medidafactormultiplicacion < 10) And (medidafactormultiplicacion > 2) Then
            factorZoomMultiplicador = 1
        ElseIf (medidafactormultiplicacion <= 2) Then
            factorZoomMultiplicador = 0
        Else
            factorZoomMultiplicador = 2
        End If

        Me.ubicacion.x = Me.ubicacion.x + PATO.x * factorZoomMultiplicador
        Me.ubicacion.y = Me.ubicacion.y + PATO.y * factorZoomMultiplicador
        Me.ubicacion.z = Me.ubicacion.z + PATO.z * factorZoomMultiplicador
    End Sub

    ''' <summary>
    ''' Moves only the camera away from the target, with steps of 5, 2, 1 and 1 from far to near and
    ''' 2 at 10000000 or more; nothing bounds the distance or the height. Example: from 30 away it
    ''' steps back 2, to 32.
    ''' </summary>
    Public Sub zoomOut()
        Dim PATO As punto3d = New punto3d
        PATO.x = apunta.x - Me.ubicacion.x
        PATO.y = apunta.y - Me.ubicacion.y
        PATO.z = apunta.z - Me.ubicacion.z
        PATO = calculador.normalizaVector(PATO)
        Dim factorZoomMultiplicador As Double
        Dim medidafactormultiplicacion As Double
        medidafactormultiplicacion = calculador.distancia_3d(ubicacion, apunta)
        If (medidafactormultiplicacion < 10000000) And (medidafactormultiplicacion >= 50) Then
            factorZoomMultiplicador = 5
        ElseIf (medidafactormultiplicacion < 50) And (medidafactormultiplicacion >= 10) Then
            factorZoomMultiplicador = 2
        ElseIf (medidafactormultiplicacion < 10) And (medidafactormultiplicacion > 2) Then
            factorZoomMultiplicador = 1
        ElseIf (medidafactormultiplicacion <= 2) Then
            factorZoomMultiplicador = 1
        Else
            factorZoomMultiplicador = 2
        End If


        Me.ubicacion.x = Me.ubicacion.x - PATO.x * factorZoomMultiplicador
        Me.ubicacion.y = Me.ubicacion.y - PATO.y * factorZoomMultiplicador
        Me.ubicacion.z = Me.ubicacion.z - PATO.z * factorZoomMultiplicador
    End Sub

    ''' <summary>
    ''' Orbits the camera up or down around the fixed target, keeping its distance. The offset from
    ''' target to camera is turned by minus its azimuth into the xz plane, where Atan2(z, x) gives
    ''' the elevation. The offset is then rotated by valor with calculador.rotar_en_y, turned back
    ''' by the azimuth and added to the target.
    ''' </summary>
    Public Sub rotar_camara_verticalmente(ByVal valor As Double) ' rotar la camara en sentido vertical
        Dim PATO As punto3d
        PATO = New punto3d
        PATO.x = Me.ubicacion.x - apunta.x
        PATO.y = Me.ubicacion.y - apunta.y
        PATO.z = Me.ubicacion.z - apunta.z

        Dim angulo_z As Double = Atan2(PATO.y, PATO.x)
        angulo_z = calculador.sexagesimal(angulo_z)
        ' Example with camera (-20,-20,10) and target at the origin: the azimuth is -135, and
        ' after turning, the offset is about (28.28, 0, 10), with an elevation of about 19.5.
        PATO = calculador.rotar_en_z(PATO, -angulo_z)

        Dim angulo_y As Double = Atan2(PATO.z, PATO.x)
        angulo_y = calculador.sexagesimal(angulo_y)

        ' Blocks climbing at or past 90 and descending at or past -90. The test uses the current
        ' elevation, so one step from just below a limit can still carry it past, for example 85
        ' plus 10.
        If Math.Sign(valor) = 1 And angulo_y >= 90 Then         'cuando va hacia arriba
            valor = 0
        End If

        If Math.Sign(valor) = -1 And angulo_y <= -90 Then         'cuando va hacia abajo
            valor = 0
        End If


        PATO = calculador.rotar_en_y(PATO, valor)
        PATO = calculador.rotar_en_z(PATO, angulo_z)
        Me.ubicacion.x = PATO.x + apunta.x
        Me.ubicacion.y = PATO.y + apunta.y

        Me.ubicacion.z = PATO.z + apunta.z

    End Sub

    ''' <summary>
    ''' Orbits the camera around the vertical axis through the target by -valor using
    ''' calculador.rotar_en_z; height, distance and target are unchanged.
    ''' </summary>
    Public Sub rotar_camara_horizontalmente(ByVal valor As Double) ' rotar la camara en sentido horizontal
        Dim PATO As punto3d
        PATO = New punto3d
        PATO.x = Me.ubicacion.x - apunta.x
        PATO.y = Me.ubicacion.y - apunta.y
        PATO.z = Me.ubicacion.z - apunta.z
        PATO = calculador.rotar_en_z(PATO, -valor)
        Me.ubicacion.x = PATO.x + apunta.x
        Me.ubicacion.y = PATO.y + apunta.y
        Me.ubicacion.z = PATO.z + apunta.z
    End Sub

    ''' <summary>
    ''' Returns a step factor from the camera's distance to the world origin, not to the target: 5,
    ''' 2 and 1 from far to near, and 2 for everything else, including exactly 2, anything under 2,
    ''' and 10000000 or more. The result is boxed as Object.
    ''' </summary>
    Private Function entregaFactorDeMultiplicacionZoom()
        Dim factorZoomMultiplicador As Double
        Dim medidafactormultiplicacion As Double
        medidafactormultiplicacion = Sqrt(ubicacion.x * ubicacion.x + ubicacion.y * ubicacion.y + ubicacion.z * ubicacion.z)
        If medidafactormultiplicacion < 10000000 And medidafactormultiplicacion >= 50 Then
            factorZoomMultiplicador = 5
        ElseIf medidafactormultiplicacion < 50 And medidafactormultiplicacion >= 10 Then
            factorZoomMultiplicador = 2
        ElseIf medidafactormultiplicacion < 10 And medidafactormultiplicacion > 2 Then
            factorZoomMultiplicador = 1
        ElseIf medidafactormultiplicacion < 2 And medidafactormultiplicacion >= 1 Then
            factorZoomMultiplicador = 2
        Else
            factorZoomMultiplicador = 2
        End If
        Return factorZoomMultiplicador
    End Function

End Class
