''' <summary>
''' Models one audience surface as a flat trapezoid in 3D: a near edge of width ancho1 at ubicacion
''' and a far edge of width ancho2 at distance L up a slope of alfa degrees, the whole turned by
''' rotacion degrees about the z axis. The setters only store values. actualizar_puntos must run
''' afterwards to rebuild the world points, the normal, the plane coefficients and the mesh in malla
''' from them. pertenece tests a point against the same shape by undoing that placement.
''' Superficie_de_audienciaPARA_UNDO is a plain snapshot of the editable settings, used to save a
''' surface and restore it without its geometry or mesh.
''' </summary>
<Serializable()> Public Class Superficie_de_audiencia
    Public project As Projecto
    Public autorizado As Boolean
    ''' <summary>
    ''' Besides identifying the surface, resetAudiencia uses this value to pick the colour.
    ''' </summary>
    Public numero_de_id As Integer = 0
    Public punto_autorizado As punto3d
    Public estado As Boolean = False
    Public nombre As String = ""
    Private layer As Integer = 1
    Public tiene_sombra As Boolean
    Public isTransparente As Boolean = False
    Public colorR As Integer
    Public colorG As Integer
    Public colorB As Integer
    Public invertido_en_perspectiva_de_lado_receptor_de_spl As Boolean = False
    ''' <summary>
    ''' Sets the upper bound of the three point arrays below when they are initialised, so each
    ''' holds indices 0 to 10; only 1 to 10 are filled and used. Changing it later does not resize
    ''' the arrays.
    ''' </summary>
    Public numero_de_puntos As Integer = 10
    ''' <summary>
    ''' Corners in the surface's own frame, before rotation and translation; actualizar_puntos
    ''' rewrites them on every call.
    ''' </summary>
    Public p_prueba(numero_de_puntos) As punto3d
    Public punto(numero_de_puntos) As Point
    ''' <summary>
    ''' World copies of p_prueba after rotacion and ubicacion are applied. 1 and 2 are the near and
    ''' far ends of the centre line, 3/5 and 4/6 are the near and far corners, and 7 to 10 form a
    ''' small ±0.2 marker around the origin.
    ''' </summary>
    Public p(numero_de_puntos) As punto3d
    ''' <summary>
    ''' Fixed ±0.1 z offsets. They have no x or y part, so the z rotation would not change them and
    ''' only ubicacion is added to them.
    ''' </summary>
    Public vertice_arriba As punto3d
    Public vertice_abajo As punto3d
    Public p_de_vertice_arriba As punto3d
    Public p_de_vertice_abajo As punto3d
    Public malla As Malla_de_spl
    ''' <summary>
    ''' actualizar_puntos sets these plane coefficients. A carries the normal's y component and B
    ''' its x component, so the plane reads A*y + B*x + C*z + D = 0.
    ''' </summary>
    Public A As Double
    Public B As Double
    Public C As Double
    Public D As Double
    Public vector_normal_original As punto3d
    Public vector_normal As punto3d
    ''' <summary>
    ''' Length given to vector_normal.
    ''' </summary>
    Public largo_vector_normal As Double = 1
    Public ubicacion As punto3d
    ''' <summary>
    ''' Tilt in degrees that raises the far end; it is converted with Calculador.radian before any
    ''' trig.
    ''' </summary>
    Private alfa As Double = 0
    ''' <summary>
    ''' Length along the slope; setL keeps it at 1 or more.
    ''' </summary>
    Public L As Double = 20
    ''' <summary>
    ''' ancho1 is the width at the near edge (at ubicacion) and ancho2 the width at the far end;
    ''' both setters keep them at 0.1 or more.
    ''' </summary>
    Public ancho1 As Double = 20
    Public ancho2 As Double = 20
    ''' <summary>
    ''' Degrees about z, applied after the tilt and before the translation.
    ''' </summary>
    Private rotacion As Double = 0
    Public locked_anchos As Boolean
    Private solo As Boolean
    Private selected As Boolean = False
    Public h As Double = 1.7
    Public grupo_al_cual_pertenece As Integer = 0
    Public subrayado As Boolean = False
    Public ubicacion2d As Point = Nothing
    Public Shared maximoL As Double = 500
    Public Shared maximoAncho As Double = 500


    Public Sub setNumeroDeId(ByVal i As Integer)
        Me.numero_de_id = i
    End Sub
    Public Sub setTransparent(b As Boolean)
        Me.isTransparente = b
    End Sub
    ''' <summary>
    ''' Field initialisers have already sized the arrays with numero_de_puntos = 10. This fills
    ''' slots 1 to 10, leaves slot 0 empty and sets the vertex offsets and the default colour. The
    ''' points stay at zero until actualizar_puntos runs.
    ''' </summary>
    Sub New()
        ubicacion = New punto3d
        malla = New Malla_de_spl
        For i = 1 To numero_de_puntos
            p_prueba(i) = New punto3d
            p(i) = New punto3d
        Next
        vertice_arriba = New punto3d
        vertice_abajo = New punto3d
        p_de_vertice_arriba = New punto3d
        p_de_vertice_abajo = New punto3d

        vertice_arriba.x = 0
        vertice_arriba.y = 0
        vertice_arriba.z = +0.1

        vertice_abajo.x = 0
        vertice_abajo.y = 0
        vertice_abajo.z = -0.1

        vector_normal = New punto3d()
        punto_autorizado = New punto3d()
        vector_normal_original = New punto3d
        vector_normal_original.x = 0
        vector_normal_original.y = 0
        vector_normal_original.z = 1
        colorR = Colores.audienciasColorPorDefecto.R
        colorG = Colores.audienciasColorPorDefecto.G
        colorB = Colores.audienciasColorPorDefecto.B
    End Sub

    ''' <summary>
    ''' Turns the surface into a flat rectangle matching the texture frame: both widths take
    ''' textura.ancho, and alfa is left as it was.
    ''' </summary>
    Public Sub adaptateATextura(ByVal textura As WireframeParaTextura)
        setNombre("Image")
        Me.setTransparent(True)
        Me.setAncho1(textura.ancho)
        Me.setAncho2(textura.ancho)
        Me.setL(textura.largo)
        Me.setUbicacionXYZ(textura.ubicacion.x, textura.ubicacion.y, textura.ubicacion.z)
        Me.setRotacion(textura.rotacion)

        ' The setters above only store values, so the geometry is rebuilt here before the surface
        ' is switched on.
        Me.actualizar_puntos()

        Me.setOn(True)


    End Sub
    ''' <summary>
    ''' Defaults come from a newly built instance rather than from constants, so they follow the
    ''' field initialisers. Layer, selection, transparency and numero_de_id are left as they are.
    ''' </summary>
    Public Sub resetAudiencia()
        Dim i As Integer

        Dim defaultValue As New Superficie_de_audiencia

        With Me
            .setOn(defaultValue.isOn)
            .setSolo(defaultValue.getSolo)
            .setUbicacion_X(defaultValue.ubicacion.x)
            .setUbicacion_Y(defaultValue.ubicacion.y)
            .setUbicacion_Z(defaultValue.ubicacion.z)
            .setNombre(defaultValue.nombre)
            .setColorR(defaultValue.colorR)
            .setColorG(defaultValue.colorG)
            .setColorB(defaultValue.colorB)
            .setRotacion(defaultValue.getRotacion)
            .setAlfa(defaultValue.getAlfa)
            .setL(defaultValue.L)
            .setAncho1(defaultValue.ancho1)
            .setAncho2(defaultValue.ancho2)
            .locked_anchos = defaultValue.locked_anchos
            .actualizar_puntos()
        End With



        ' Replaces the colour copied above. Ids up to 10 index Colores.coloresDeMics by the id
        ' itself; larger ids get the default audience colour.
        i = numero_de_id
        If i <= 10 Then
            Me.setColor(Colores.coloresDeMics(i))
        Else
            Me.setColor(Colores.audienciasColorPorDefecto)
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the geometry, then returns the midpoint of p(1) and p(2). With ubicacion at the
    ''' origin, no rotation, alfa 0 and L 20 it returns (10, 0, 0). When the widths differ this is
    ''' the middle of the length, not of the area.
    ''' </summary>
    Public Function getPuntoCentral()
        Me.actualizar_puntos()
        Dim p_central As New punto3d()
        p_central.x = (p(1).x + p(2).x) / 2
        p_central.y = (p(1).y + p(2).y) / 2
        p_central.z = (p(1).z + p(2).z) / 2
        Return p_central
    End Function

    Public Function isSelected()
        Return selected
    End Function

    Public Sub setSelected(ByVal valor As Boolean)
        Me.selected = valor
    End Sub
    Public Function getLayer()
        Return layer
    End Function

    Public Sub setLayer(ByVal valor As Integer)
        layer = valor
    End Sub
    ''' <summary>
    ''' Rebuilds everything derived from the settings in a fixed order: local points and the
    ''' tilt-only normal, then the z rotation, then the translation. The plane and the mesh read the
    ''' finished world points, so they come last.
    ''' </summary>
    Public Sub actualizar_puntos()


        p_prueba(1).y = &H0
        p_prueba(1).x = &H0
        p_prueba(1).z = &H0

        'radian vale pi = 180 g
        p_prueba(2).y = &H0
        ' The far end sits at L along the slope. For L 20 and alfa 30 it lies at about (17.32, 0,
        ' 10).
        p_prueba(2).x = L * Math.Cos(Calculador.radian(alfa))
        p_prueba(2).z = L * Math.Sin(Calculador.radian(alfa))

        ' Near corners 3 and 5 lie at ±ancho1/2 and far corners 4 and 6 at ±ancho2/2, which gives
        ' the trapezoid.
        p_prueba(3).y = &H0 + ancho1 / 2
        p_prueba(3).x = &H0
        p_prueba(3).z = 0

        p_prueba(4).y = &H0 + ancho2 / 2
        p_prueba(4).x = L * Math.Cos(Calculador.radian(alfa))
        p_prueba(4).z = L * Math.Sin(Calculador.radian(alfa))


        p_prueba(5).y = &H0 - ancho1 / 2
        p_prueba(5).x = &H0
        p_prueba(5).z = 0

        p_prueba(6).y = &H0 - ancho2 / 2
        p_prueba(6).x = L * Math.Cos(Calculador.radian(alfa))
        p_prueba(6).z = L * Math.Sin(Calculador.radian(alfa))




        p_prueba(7).y = 0.2
        p_prueba(7).x = 0.2
        p_prueba(7).z = 0

        p_prueba(8).y = -0.2
        p_prueba(8).x = -0.2
        p_prueba(8).z = 0

        p_prueba(9).y = -0.2
        p_prueba(9).x = 0.2
        p_prueba(9).z = 0

        p_prueba(10).y = 0.2
        p_prueba(10).x = -0.2
        p_prueba(10).z = 0

        ' The normal stays perpendicular to the slope, (−sin alfa, 0, cos alfa) times
        ' largo_vector_normal; at alfa 0 it is (0, 0, 1). It is rotated below but never
        ' translated, since it is a direction.
        vector_normal.y = 0
        vector_normal.x = -largo_vector_normal * Math.Sin(Calculador.radian(alfa))
        vector_normal.z = +largo_vector_normal * Math.Cos(Calculador.radian(alfa))


        ' Works on copies so that p_prueba keeps the untransformed shape.
        For i = 1 To numero_de_puntos
            p(i).x = p_prueba(i).x
            p(i).y = p_prueba(i).y
            p(i).z = p_prueba(i).z
        Next

        For i = 1 To numero_de_puntos
            p(i) = Calculador.rotar_en_z(p(i), rotacion)
        Next
        vector_normal = Calculador.rotar_en_z(vector_normal, rotacion)

        For i = 1 To numero_de_puntos
            p(i).x = p(i).x + ubicacion.x
            p(i).y = p(i).y + ubicacion.y
            p(i).z = p(i).z + ubicacion.z
        Next

        p_de_vertice_arriba.x = vertice_arriba.x + ubicacion.x
        p_de_vertice_arriba.y = vertice_arriba.y + ubicacion.y
        p_de_vertice_arriba.z = vertice_arriba.z + ubicacion.z

        p_de_vertice_abajo.x = vertice_abajo.x + ubicacion.x
        p_de_vertice_abajo.y = vertice_abajo.y + ubicacion.y
        p_de_vertice_abajo.z = vertice_abajo.z + ubicacion.z

        A = vector_normal.y
        B = vector_normal.x
        C = vector_normal.z
        ' Chooses D so that p(1), the near-edge centre, lies on the plane.
        D = -(vector_normal.y * p(1).y + _
              vector_normal.x * p(1).x + _
              vector_normal.z * p(1).z)
        ' The far edge becomes the mesh's upper row and the near edge its lower row, with the −y
        ' corners (6 and 5) on the left.
        malla.p_izquierdo_superior = p(6)
        malla.p_derecho_superior = p(4)
        malla.p_izquierdo_inferior = p(5)
        malla.p_derecho_inferior = p(3)

        Dim anchoMayor As Double
        Dim resolucion_horizontal As Integer
        Dim resolucion_vertical As Integer

        anchoMayor = ancho2
        If ancho1 > ancho2 Then
            anchoMayor = ancho1
        End If

        ' The implicit Double-to-Integer conversion rounds to nearest with halves to even, so 2.5
        ' becomes 2. The wider of the two widths sets the horizontal count.
        resolucion_horizontal = anchoMayor / Config.Ancho_de_cuadrilatero
        resolucion_vertical = L / Config.Ancho_de_cuadrilatero


        ' A ratio such as 1.4 rounds to 1 and is raised here, so the mesh always gets at least 2
        ' divisions each way.
        If resolucion_horizontal <= 1 Then
            resolucion_horizontal = 2
        End If

        If resolucion_vertical <= 1 Then
            resolucion_vertical = 2
        End If

        ' The resolution is set before actualiza_malla, so the mesh is rebuilt at the new density.
        malla.cambia_resolucion(resolucion_horizontal, resolucion_vertical)

        malla.actualiza_malla()
    End Sub

    Public Sub setColorR(ByVal valor As Integer)
        Me.colorR = valor
    End Sub
    Public Sub setColorG(ByVal valor As Integer)
        Me.colorG = valor
    End Sub
    Public Sub setColorB(ByVal valor As Integer)
        Me.colorB = valor
    End Sub


    Public Sub setSolo(ByVal valor As Boolean)
        solo = valor
    End Sub
    Public Function getSolo()
        Return solo
    End Function

    Public Sub setColor(ByVal color_ As Color)
        Me.colorR = color_.R
        Me.colorG = color_.G
        Me.colorB = color_.B
    End Sub
    Public Sub setColor(ByVal R As Integer, G As Integer, B As Integer)
        Me.colorR = R
        Me.colorG = G
        Me.colorB = B
    End Sub

    Public Function get_numero_propio()
        Return numero_de_id
    End Function

    ''' <summary>
    ''' Keeps the horizontal run L·cos(alfa) and sets the rise to h1, recomputing L as the
    ''' hypotenuse and alfa in degrees. From L 20 and alfa 0, setH(15) gives L 25 and alfa ≈ 36.87.
    ''' It writes the fields directly: setL's floor is skipped, h is untouched and actualizar_puntos
    ''' must still follow.
    ''' </summary>
    Public Sub setH(ByVal h1 As Double)
        Dim new_alfa As Double
        Dim alfa_ As Double = getAlfa()
        Dim new_L As Double
        Dim L_ As Double = L
        Dim cosAlfa As Double = L_ * Math.Cos(Calculador.radian(alfa_))
        new_L = Math.Sqrt(cosAlfa * cosAlfa + h1 * h1)
        new_alfa = Calculador.sexagesimal(Math.Atan(h1 / cosAlfa))
        L = new_L
        alfa = new_alfa
    End Sub
    ''' <summary>
    ''' Rise of the far end above the near end; after the setH example above it returns 15.
    ''' </summary>
    Public Function getH()
        Return Math.Sin(Calculador.radian(getAlfa())) * L
    End Function


    ''' <summary>
    ''' Moves the point into the local frame by removing ubicacion, rotating by 360 − rotacion about
    ''' z and then by −alfa about y, so x runs along the length and y across it. Local z is never
    ''' checked. When no branch returns, the untyped function ends with Nothing.
    ''' </summary>
    Public Function pertenece(ByVal p_ As punto3d)
        Dim Punto_transladado_y_rotado As New punto3d
        Punto_transladado_y_rotado.x = p_.x
        Punto_transladado_y_rotado.y = p_.y
        Punto_transladado_y_rotado.z = p_.z

        'traslado
        Punto_transladado_y_rotado.x = Punto_transladado_y_rotado.x - ubicacion.x
        Punto_transladado_y_rotado.y = Punto_transladado_y_rotado.y - ubicacion.y
        Punto_transladado_y_rotado.z = Punto_transladado_y_rotado.z - ubicacion.z

        'rotacion en angulo Z
        Punto_transladado_y_rotado = Calculador.rotar_en_z(Punto_transladado_y_rotado, 360 - rotacion)

        'rotacion en angulo alfa
        Punto_transladado_y_rotado = Calculador.rotar_en_y(Punto_transladado_y_rotado, -alfa)

        'veo si esta entre largo 0 y L
        If Punto_transladado_y_rotado.x < 0 Or Punto_transladado_y_rotado.x > L Then
            Return False
        End If

        'si es que ancho1=ancho2
        If ancho1 = ancho2 Then
            If alfa <= 90 And alfa >= -90 Then
                If Punto_transladado_y_rotado.y >= (-ancho1) / 2 And Punto_transladado_y_rotado.y <= (+ancho1) / 2 Then
                    If Punto_transladado_y_rotado.x >= 0 And Punto_transladado_y_rotado.x <= L Then
                        Return True
                    End If
                End If
                Return False
            End If
            'si es que es mas ancho el ancho delantero Ancho2>ancho1
        ElseIf ancho1 < ancho2 Then

            Dim cateto_largo As Double
            Dim hipotenusa_largo As Double
            Dim half_otro_cateto As Double
            Dim cateto_otro_cateto As Double

            ' cateto_otro_cateto is how far the slanted side sits inside the ancho2/2 line at this
            ' x, shrinking to 0 at the far end. With L 20, ancho1 10, ancho2 20 and x 10 it is
            ' 10·5/20 = 2.5, so the edge there is at |y| = 7.5.
            cateto_largo = L - Punto_transladado_y_rotado.x
            hipotenusa_largo = L
            half_otro_cateto = (ancho2 - ancho1) / 2
            cateto_otro_cateto = (cateto_largo * half_otro_cateto) / hipotenusa_largo

            'primero veo si el punto es del audiencia Normal
            If Punto_transladado_y_rotado.y >= (-ancho1) / 2 And Punto_transladado_y_rotado.y <= (+ancho1) / 2 Then
                If Punto_transladado_y_rotado.x >= 0 And Punto_transladado_y_rotado.x <= L Then
                    Return True
                End If
            End If

            Dim cateto_ancho_de_lo_que_me_pasa As Double
            ' A point in a side strip is inside when its distance from the outer line is strictly
            ' greater than that inset: y = 7 gives 3 > 2.5 and passes, y = 8 gives 2 and does not.
            If Punto_transladado_y_rotado.y >= -ancho2 / 2 And Punto_transladado_y_rotado.y < -ancho1 / 2 Then
                cateto_ancho_de_lo_que_me_pasa = ancho2 / 2 + Punto_transladado_y_rotado.y
                If cateto_ancho_de_lo_que_me_pasa > cateto_otro_cateto Then
                    Return True
                End If
            ElseIf Punto_transladado_y_rotado.y <= +ancho2 / 2 And Punto_transladado_y_rotado.y > +ancho1 / 2 Then
                cateto_ancho_de_lo_que_me_pasa = ancho2 / 2 - Punto_transladado_y_rotado.y
                If cateto_ancho_de_lo_que_me_pasa > cateto_otro_cateto Then
                    Return True
                End If
            End If

        ElseIf ancho1 > ancho2 Then

            Dim cateto_largo As Double
            Dim hipotenusa_largo As Double
            Dim half_otro_cateto As Double
            Dim cateto_otro_cateto As Double

            ' Mirror case with a narrower far end. The inset grows from 0 at x = 0 to (ancho1 −
            ' ancho2)/2 at x = L and is measured from the ancho1/2 line.
            cateto_largo = Punto_transladado_y_rotado.x
            hipotenusa_largo = L
            half_otro_cateto = (ancho1 - ancho2) / 2
            cateto_otro_cateto = (cateto_largo * half_otro_cateto) / hipotenusa_largo

            'primero veo si el punto es del audiencia Normal
            If Punto_transladado_y_rotado.y >= (-ancho2) / 2 And Punto_transladado_y_rotado.y <= (+ancho2) / 2 Then
                If Punto_transladado_y_rotado.x >= 0 And Punto_transladado_y_rotado.x <= L Then
                    Return True
                End If
            End If

            Dim cateto_ancho_de_lo_que_me_pasa As Double
            If Punto_transladado_y_rotado.y >= -ancho1 / 2 And Punto_transladado_y_rotado.y < -ancho2 / 2 Then
                cateto_ancho_de_lo_que_me_pasa = ancho1 / 2 + Punto_transladado_y_rotado.y
                If cateto_ancho_de_lo_que_me_pasa > cateto_otro_cateto Then
                    Return True
                End If
            ElseIf Punto_transladado_y_rotado.y <= +ancho1 / 2 And Punto_transladado_y_rotado.y > +ancho2 / 2 Then
                cateto_ancho_de_lo_que_me_pasa = ancho1 / 2 - Punto_transladado_y_rotado.y
                If cateto_ancho_de_lo_que_me_pasa > cateto_otro_cateto Then
                    Return True
                End If
            End If
        Else
            Return False
        End If
    End Function


    Public Sub setInvertido_en_perspectiva_de_lado_receptor_de_spl(ByVal bool As Boolean)
        invertido_en_perspectiva_de_lado_receptor_de_spl = bool
    End Sub
    Public Sub setOn(ByVal bool As Boolean)
        estado = bool
    End Sub
    ''' <summary>
    ''' Copies the coordinates into the existing ubicacion, so later changes to p do not move the
    ''' surface.
    ''' </summary>
    Public Sub setUbicacion(ByVal p As punto3d)
        ubicacion.x = p.x
        ubicacion.y = p.y
        ubicacion.z = p.z
    End Sub

    Public Sub setUbicacionXYZ(ByVal x As Double, y As Double, z As Double)
        ubicacion.x = x
        ubicacion.y = y
        ubicacion.z = z
    End Sub
    Public Sub setUbicacion_X(ByVal numero As Double)
        ubicacion.x = numero
    End Sub
    Public Sub setUbicacion_Y(ByVal numero As Double)
        ubicacion.y = numero
    End Sub
    Public Sub setUbicacion_Z(ByVal numero As Double)
        ubicacion.z = numero
    End Sub


    Public Sub setNombre(ByVal nombre_ As String)
        nombre = nombre_
    End Sub
    ''' <summary>
    ''' Lengths below 1, negatives included, are stored as 1; for example 0.4 becomes 1.
    ''' </summary>
    Public Sub setL(ByVal numero As Double)
        Dim new_numero As Double = numero

        If new_numero < 1 Then
            new_numero = 1
        End If
        L = new_numero
    End Sub
    Public Sub setAlfa(ByVal numero As Double)
        alfa = numero
    End Sub
    ''' <summary>
    ''' Widths below 0.1, negatives included, are stored as 0.1; setAncho2 applies the same floor.
    ''' </summary>
    Public Sub setAncho1(ByVal numero As Double)
        Dim new_numero As Double = numero

        If new_numero < 0.1 Then
            new_numero = 0.1
        End If
        ancho1 = new_numero
    End Sub
    Public Sub setAncho2(ByVal numero As Double)
        Dim new_numero As Double = numero

        If new_numero < 0.1 Then
            new_numero = 0.1
        End If
        ancho2 = new_numero
    End Sub
    Public Sub setRotacion(ByVal numero As Double)
        rotacion = numero
    End Sub

    ''' <summary>
    ''' Restores a snapshot. estado is written directly, and L and the widths pass through the
    ''' clamping setters. solo, locked_anchos, transparency and selection keep their current values,
    ''' and the geometry is not rebuilt here.
    ''' </summary>
    Public Sub autoCopiaOtraAudienciaDESDE_UNDO(ByVal pO As Superficie_de_audienciaPARA_UNDO)
        'estado, ubicacion, nombre, color, rotacion, alfa, L, ancho1, ancho2, layer
        With Me
            .estado = pO.estado
            .ubicacion.x = pO.ubicacion.x
            .ubicacion.y = pO.ubicacion.y
            .ubicacion.z = pO.ubicacion.z
            .setNombre(pO.nombre)
            .setColorR(pO.colorR)
            .setColorG(pO.colorG)
            .setColorB(pO.colorB)
            .setRotacion(pO.getRotacion)
            .setAlfa(pO.getAlfa)
            .setL(pO.L)
            .setAncho1(pO.ancho1)
            .setAncho2(pO.ancho2)
            .setLayer(pO.getLayer)

        End With
    End Sub
    ''' <summary>
    ''' Copies the editable settings of another live surface, including solo, locked_anchos and
    ''' layer, but not numero_de_id, transparency or the derived points. Position is copied
    ''' coordinate by coordinate, so the two surfaces do not share a ubicacion.
    ''' </summary>
    Public Sub autoCopiaOtraAudiencia(ByVal pO As Superficie_de_audiencia)
        'estado, ubicacion, nombre, color, rotacion, alfa, L, ancho1, ancho2
        With Me
            .setOn(pO.isOn)
            .setSolo(pO.getSolo)
            .setUbicacion_X(pO.ubicacion.x)
            .setUbicacion_Y(pO.ubicacion.y)
            .setUbicacion_Z(pO.ubicacion.z)
            .setNombre(pO.nombre)
            .setColorR(pO.colorR)
            .setColorG(pO.colorG)
            .setColorB(pO.colorB)
            .setRotacion(pO.getRotacion)
            .setAlfa(pO.getAlfa)
            .setL(pO.L)
            .setAncho1(pO.ancho1)
            .setAncho2(pO.ancho2)
            .locked_anchos = pO.locked_anchos
            .setLayer(pO.getLayer)
        End With
    End Sub

    Public Function isOn()
        Return estado
    End Function
    Public Function isOFF()
        Return Not estado
    End Function
    Public Function getRotacion()
        Return rotacion
    End Function
    Public Function getAlfa()
        Return alfa
    End Function


End Class

''' <summary>
''' Snapshot of one surface's settings. Its setters store values without limits, so the floors apply
''' only when the snapshot is copied back through autoCopiaOtraAudienciaDESDE_UNDO.
''' </summary>
Public Class Superficie_de_audienciaPARA_UNDO
    Public estado As Boolean = False
    Public ubicacion As New punto3d
    Public nombre As String
    Public L As Double
    Public alfa As Double
    Public rotacion As Double
    Public ancho1 As Double
    Public ancho2 As Double
    Private layer As Integer = 1
    Public colorR As Integer
    Public colorG As Integer
    Public colorB As Integer
    ''' <summary>
    ''' Takes a snapshot from a live surface; autoCopiaOtraAudienciaDESDE_UNDO copies the same
    ''' settings back.
    ''' </summary>
    Public Sub autoCopiaOtraAudienciaPARA_UNDO(ByVal pO As Superficie_de_audiencia)
        'estado, ubicacion, nombre, color, rotacion, alfa, L, ancho1, ancho2
        With Me
            .estado = pO.isOn
            .ubicacion.x = pO.ubicacion.x
            .ubicacion.y = pO.ubicacion.y
            .ubicacion.z = pO.ubicacion.z
            .setNombre(pO.nombre)
            .setColorR(pO.colorR)
            .setColorG(pO.colorG)
            .setColorB(pO.colorB)
            .setRotacion(pO.getRotacion)
            .setAlfa(pO.getAlfa)
            .setL(pO.L)
            .setAncho1(pO.ancho1)
            .setAncho2(pO.ancho2)
            .setLayer(pO.getLayer)
        End With
    End Sub
    ''' <summary>
    ''' Copies one snapshot into another field by field, so the copy keeps its own ubicacion instead
    ''' of sharing the source's.
    ''' </summary>
    Public Sub autoCopiaOtraAudienciaREAL(ByVal pO As Superficie_de_audienciaPARA_UNDO)
        'estado, ubicacion, nombre, color, rotacion, alfa, L, ancho1, ancho2
        With Me
            .estado = pO.estado
            .ubicacion.x = pO.ubicacion.x
            .ubicacion.y = pO.ubicacion.y
            .ubicacion.z = pO.ubicacion.z
            .setNombre(pO.nombre)
            .setColorR(pO.colorR)
            .setColorG(pO.colorG)
            .setColorB(pO.colorB)
            .setRotacion(pO.getRotacion)
            .setAlfa(pO.getAlfa)
            .setL(pO.L)
            .setAncho1(pO.ancho1)
            .setAncho2(pO.ancho2)
            .setLayer(pO.getLayer)
        End With
    End Sub

    Public Sub setColorR(ByVal valor As Integer)
        Me.colorR = valor
    End Sub
    Public Sub setColorG(ByVal valor As Integer)
        Me.colorG = valor
    End Sub
    Public Sub setColorB(ByVal valor As Integer)
        Me.colorB = valor
    End Sub
    Public Function getLayer()
        Return layer
    End Function

    Public Sub setLayer(ByVal valor As Integer)
        layer = valor
    End Sub
    Public Sub setNombre(ByVal nombre_ As String)
        Me.nombre = nombre_
    End Sub
    Sub New()
        ubicacion = New punto3d()
    End Sub
    Public Function getRotacion()
        Return rotacion
    End Function
    Public Function getAlfa()
        Return alfa
    End Function
    Public Sub setL(ByVal numero As Double)
        L = numero
    End Sub
    Public Sub setAlfa(ByVal numero As Double)
        alfa = numero
    End Sub
    Public Sub setAncho1(ByVal numero As Double)
        ancho1 = numero
    End Sub
    Public Sub setAncho2(ByVal numero As Double)
        ancho2 = numero
    End Sub
    Public Sub setRotacion(ByVal numero As Double)
        rotacion = numero
    End Sub

End Class
