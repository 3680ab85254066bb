' Projects the project's 3D geometry into screen points and draws the overlays for several
' interaction modes with immediate-mode OpenGL. The marca_ methods fill shared arrays (p3d, p2d,
' punto2dSpeaker) and each plane's ubicacion2d through puntoEquivalente2dEnPantalla. They also set
' the point counts in datosModoPuntoEnWireframe and datosModoMidiendo so later code knows how many
' array entries are valid. The dibuja_ methods emit GL line primitives and draw or queue text, and
' dibuja_MODO_SELECCIONA_SPEAKER refreshes the speaker screen positions before it reads the
' selection. Project points are (x, y, z) with z as height and are sent to GL as (x, z, -y), which
' is the mapping the audience-on-floor mode uses for the points it stores and draws.
Imports OpenTK.Graphics.OpenGL
Imports OpenTK
Partial Public Class SoundField_Open_Gl
    Inherits OpenTK.GLControl

    ''' <summary>
    ''' Samples every visible drawing line into points about one unit apart and stores each sample
    ''' in p3d and its screen projection in p2d, starting at index 1. A line is dropped only when
    ''' both of its endpoints project to X = -500.
    ''' </summary>
    Public Sub marca_puntos_2d_de_lineas()
        Dim contador As Integer = 0
        Dim dibujo_jj As New Dibujo_de_direct
        Dim dibuja_con_ancho As Dibujo_de_direct
        Dim paso, distancia As Double
        Dim p1, p2 As System.Drawing.Point

        dibujo_jj.numero_de_lineas = 0

        p1 = New System.Drawing.Point
        p2 = New System.Drawing.Point
        For i As Integer = 1 To project.dibujo.numero_de_lineas

            p1 = puntoEquivalente2dEnPantalla(project.dibujo.linea(i).p1)
            p2 = puntoEquivalente2dEnPantalla(project.dibujo.linea(i).p2)

            ' Both endpoints must give -500 for the line to be skipped, so a line with one
            ' projected endpoint is still kept.
            If p1.X = -500 And p2.X = -500 Then

            Else
                dibujo_jj.numero_de_lineas = dibujo_jj.numero_de_lineas + 1

                ' Coordinates are copied field by field into a fresh Linea instead of keeping the
                ' project's line.
                dibujo_jj.linea(dibujo_jj.numero_de_lineas) = New Linea
                dibujo_jj.linea(dibujo_jj.numero_de_lineas).p1.x = project.dibujo.linea(i).p1.x
                dibujo_jj.linea(dibujo_jj.numero_de_lineas).p1.y = project.dibujo.linea(i).p1.y
                dibujo_jj.linea(dibujo_jj.numero_de_lineas).p1.z = project.dibujo.linea(i).p1.z
                dibujo_jj.linea(dibujo_jj.numero_de_lineas).p2.x = project.dibujo.linea(i).p2.x
                dibujo_jj.linea(dibujo_jj.numero_de_lineas).p2.y = project.dibujo.linea(i).p2.y
                dibujo_jj.linea(dibujo_jj.numero_de_lineas).p2.z = project.dibujo.linea(i).p2.z
            End If

        Next

        dibuja_con_ancho = New Dibujo_de_direct
        dibuja_con_ancho.numero_de_lineas = 0

        ' paso is the spacing between samples; the line length divided by it and truncated gives
        ' the number of extra samples.
        paso = 1.0
        distancia = 0.0

        Dim vector_director, p_ancho_de_linea_inferior, p_ancho_de_linea_superior As New punto3d
        Dim linea As New Linea

        For i As Integer = 1 To dibujo_jj.numero_de_lineas
            linea = dibujo_jj.linea(i)
            distancia = Calculador.distancia_3d(dibujo_jj.linea(i).p1, dibujo_jj.linea(i).p2) / paso
            distancia = System.Math.Truncate(distancia)

            ' Lines shorter than one paso (for example 0.6, which truncates to 0) contribute only
            ' their two endpoints.
            If distancia = 0 Then
                contador = contador + 1
                p3d(contador) = New punto3d
                p3d(contador).autoCopia(dibujo_jj.linea(i).p1)
                p2d(contador) = Nothing
                p2d(contador) = puntoEquivalente2dEnPantalla(p3d(contador))

                contador = contador + 1

                p3d(contador) = New punto3d
                p3d(contador).autoCopia(dibujo_jj.linea(i).p2)

                p2d(contador) = Nothing

                p2d(contador) = puntoEquivalente2dEnPantalla(p3d(contador))
            Else

                ' These points are reused on every iteration, so autoCopia overwrites their values
                ' rather than creating new ones.
                p_ancho_de_linea_inferior.autoCopia(dibujo_jj.linea(i).p1)
                p_ancho_de_linea_superior.autoCopia(dibujo_jj.linea(i).p2)
                vector_director = Calculador.Calcula_vector_desde_p1_a_p2(p_ancho_de_linea_inferior, p_ancho_de_linea_superior)
                ' The direction is normalised so that multiplying it by j moves exactly j units
                ' from p1.
                vector_director = Calculador.normalizaVector(vector_director)

                contador = contador + 1

                p3d(contador) = New punto3d
                p3d(contador).autoCopia(linea.p1)

                p2d(contador) = Nothing


                p2d(contador) = puntoEquivalente2dEnPantalla(p3d(contador))


                contador = contador + 1

                p3d(contador) = New punto3d
                p3d(contador).autoCopia(linea.p2)

                p2d(contador) = Nothing


                p2d(contador) = puntoEquivalente2dEnPantalla(p3d(contador))

                ' The sample at j lies j units from p1, and the last one is at the truncated
                ' length. When the length is an exact integer, for example 3.0, the sample at j =
                ' 3 lands on p2 and repeats that endpoint.
                For j As Double = 1 To distancia
                    contador = contador + 1

                    p3d(contador) = New punto3d
                    p3d(contador).x = p_ancho_de_linea_inferior.x + (vector_director.x * j)
                    p3d(contador).y = p_ancho_de_linea_inferior.y + (vector_director.y * j)
                    p3d(contador).z = p_ancho_de_linea_inferior.z + (vector_director.z * j)

                    p2d(contador) = Nothing

                    p2d(contador) = puntoEquivalente2dEnPantalla(p3d(contador))
                Next
            End If
        Next

        ' Only the wireframe count is set here; marca_puntos_2d sets this count and the measuring
        ' count as well.
        datosModoPuntoEnWireframe.numeroDePuntos = contador
    End Sub
    ''' <summary>
    ''' Caches the screen position of the central point of each plane that isOn; planes that are off
    ''' keep their previous ubicacion2d.
    ''' </summary>
    Public Sub marca_ubicaciones_audiencias()
        For i As Integer = 1 To project.numeroDePlanos
            If project.plano(i).isOn Then
                project.plano(i).ubicacion2d = puntoEquivalente2dEnPantalla(project.plano(i).getPuntoCentral())
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills p2d and p3d in a fixed order: both endpoints of every drawing line, then active
    ''' speakers, active mics and active planes. An index therefore identifies its source only
    ''' through this order.
    ''' </summary>
    Public Sub marca_puntos_2d()
        Dim contador As Integer = 0

        For i As Integer = 1 To project.dibujo.numero_de_lineas

            contador = contador + 1
            p2d(contador) = Nothing
            p2d(contador) = puntoEquivalente2dEnPantalla(project.dibujo.linea(i).p1)

            p3d(contador) = New punto3d
            p3d(contador) = project.dibujo.linea(i).p1

            contador = contador + 1
            p2d(contador) = Nothing
            p2d(contador) = puntoEquivalente2dEnPantalla(project.dibujo.linea(i).p2)

            p3d(contador) = New punto3d
            p3d(contador) = project.dibujo.linea(i).p2
        Next i

        ' Speakers, mics and planes are included only when estado is true, so inactive ones shift
        ' no indices but leave no gaps.
        For i As Integer = 1 To project.numeroDeSpeakers
            If project.speaker(i).estado Then
                contador = contador + 1
                p2d(contador) = Nothing
                p2d(contador) = puntoEquivalente2dEnPantalla(project.speaker(i).forma.ubicacion)

                p3d(contador) = New punto3d
                p3d(contador) = project.speaker(i).forma.ubicacion
            End If
        Next i

        For i As Integer = 1 To project.numeroDeMics
            If project.mic(i).estado Then
                contador = contador + 1
                p2d(contador) = Nothing
                p2d(contador) = puntoEquivalente2dEnPantalla(project.mic(i).image.ubicacion)

                p3d(contador) = New punto3d
                p3d(contador) = project.mic(i).image.ubicacion
            End If
        Next i

        For i As Integer = 1 To project.numeroDePlanos
            If project.plano(i).estado Then
                contador = contador + 1
                p2d(contador) = Nothing
                p2d(contador) = puntoEquivalente2dEnPantalla(project.plano(i).ubicacion)

                p3d(contador) = New punto3d
                p3d(contador) = project.plano(i).ubicacion
            End If
        Next i
        ' Both modes share one point list, so they receive the same count.
        datosModoMidiendo.numeroDePuntos = contador
        datosModoPuntoEnWireframe.numeroDePuntos = contador
    End Sub
    ''' <summary>
    ''' Projects every speaker whatever its state. contador always equals i, so punto2dSpeaker(n)
    ''' belongs to speaker n.
    ''' </summary>
    Public Sub marcaUbicaciones2dDeSpeakers()
        Dim contador As Integer = 0
        For i As Integer = 1 To project.numeroDeSpeakers
            contador = contador + 1

            punto2dSpeaker(contador) = Nothing
            punto2dSpeaker(contador) = puntoEquivalente2dEnPantalla(project.speaker(i).forma.getUbicacion)

        Next
    End Sub
    ''' <summary>
    ''' Draws the three GL axes from -100 to +100, red on X, blue on Y and green on Z. Each axis is
    ''' split at the origin so its two halves can use different widths (1 and 1.5). The red and
    ''' green axes are raised 0.01 on Y.
    ''' </summary>
    Public Sub dibuja_los_ejes()
        GL.LineWidth(1)
        GL.LineWidth(1)
        GL.Color3(System.Drawing.Color.Red)
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(-100, 0.01, 0)
        GL.Vertex3(0, 0.01, 0)
        GL.End()
        ' glLineWidth cannot be changed between Begin and End, so each width change closes the
        ' current batch and starts a new one.
        GL.LineWidth(1.5)
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(0, 0.01, 0)
        GL.Vertex3(100, 0.01, 0)
        GL.End()
        GL.LineWidth(1)
        GL.Color3(System.Drawing.Color.Blue)
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(0, -100, 0)
        GL.Vertex3(0, 0, 0)
        GL.End()
        GL.LineWidth(1.5)
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(0, 0, 0)
        GL.Vertex3(0, 100, 0)
        GL.End()
        GL.LineWidth(1.5)
        GL.Color3(System.Drawing.Color.Green)
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(0, 0.01, -100)
        GL.Vertex3(0, 0.01, 0)
        GL.End()
        GL.LineWidth(1)
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(0, 0.01, 0)
        GL.Vertex3(0, 0.01, 100)
        GL.End()
    End Sub
    ''' <summary>
    ''' Shows a header and help text for the speaker currently chosen in speaker-selection mode. It
    ''' first refreshes punto2dSpeaker unless vamosYendoDondeHayQueIr is set, and returns early when
    ''' nDeSpeakerMasCercanoSeleccionando is 0.
    ''' </summary>
    Private Sub dibuja_MODO_SELECCIONA_SPEAKER()
        Dim i As Integer
        Dim texto_polaridad As String
        Dim gain, delay As Double
        Dim rx, ry, rz As Double
        Dim mx, my, mz As Double

        If Not vamosYendoDondeHayQueIr Then
            marcaUbicaciones2dDeSpeakers()
        End If

        If nDeSpeakerMasCercanoSeleccionando = 0 Then
            Exit Sub
        End If

        i = nDeSpeakerMasCercanoSeleccionando
        ' Position is converted to the configured unit and rounded to one decimal. For example,
        ' 7.26 with a unit of 2 gives 3.63, and Round(36.3) / 10 gives 3.6.
        mx = project.speaker(i).forma.getUbicacionX() / Config.unidad_de_medida
        mx = Math.Round(mx * 10) / 10
        my = project.speaker(i).forma.getUbicacionY() / Config.unidad_de_medida
        my = Math.Round(my * 10) / 10
        mz = project.speaker(i).forma.getUbicacionZ() / Config.unidad_de_medida
        mz = Math.Round(mz * 10) / 10

        rx = project.speaker(i).forma.getRotacion_x()
        ry = project.speaker(i).forma.getRotacion_y()
        rz = project.speaker(i).forma.getRotacion_z()

        gain = project.speaker(i).getGain
        delay = project.speaker(i).getDelay
        If project.speaker(i).getPolarity Then
            texto_polaridad = "Inverted"
        Else
            texto_polaridad = "Normal"
        End If

        Dim texto_mute As String

        If project.speaker(i).getMute Then
            texto_mute = "Yes"
        Else
            texto_mute = "No"
        End If

        Dim margen_x As Integer = 10
        Dim margen_y As Integer = 0
        Dim margen_para_otra_linea_inferior = 40

        Dim tamanho_de_letra As Integer = 20

        ' Text is queued only when both the speaker and its layer are on. The three lines go to
        ' datosParaTextoEnLote at y offsets 0, 25 and 40 from the top-left margin.
        If project.speaker(i).isOn And project.layer(project.speaker(i).getLayer).isOn Then
            Dim punto2d As New System.Drawing.Point
            punto2d.X = margen_x
            punto2d.Y = margen_y
            datosParaTextoEnLote.tragateTextoYPunto("Spk " & CStr(i) & " " & project.speaker(i).getModel().getName, punto2d)
            punto2d.X = margen_x
            punto2d.Y = margen_y + 25
            datosParaTextoEnLote.tragateTextoYPunto("Double Clic: floating control / L for Locate", punto2d)
            punto2d.X = margen_x
            punto2d.Y = margen_y + 40
            datosParaTextoEnLote.tragateTextoYPunto("F for Fine moving, R for Rotation, M for Move", punto2d)
        End If
    End Sub
    ''' <summary>
    ''' Writes the current frequencia_f1 as a Hz label at (10, 10) with size 20.
    ''' </summary>
    Private Sub dibuja_MODO_COVERAGE_THE_MOVIE()

        Dim x As Integer = 10
        Dim y As Integer = 10
        Dim margen_para_otra_linea_inferior = 40
        Dim tamanho_de_letra As Integer = 20

        Dim texto As String = CStr(frecuencia_f1) + " Hz"

        dibujaTextoEnCoordenadas2d(texto, x, y, tamanho_de_letra)


    End Sub
    ''' <summary>
    ''' Draws the given mode title at (10, 5) with size 20, the shared header position for mode
    ''' overlays.
    ''' </summary>
    Private Sub dibujaElNombreDelModo(ByVal texto As String)

        Dim margenX As Integer = 10
        Dim margenY As Integer = 5
        Dim margen_para_otra_linea_inferior = 40
        Dim tamanho_de_letra As Integer = 20


        dibujaTextoEnCoordenadas2d(texto, margenX, margenY, tamanho_de_letra)
    End Sub
    ''' <summary>
    ''' Previews audience creation on the floor. It casts the mouse ray onto the floor height stored
    ''' in datosModoPuntoPiso, keeps the hit as pCandidato, and draws the points chosen so far and,
    ''' once three are valid, the outline of the resulting surface.
    ''' </summary>
    Private Sub dibuja_MODO_AUDIENCIA_EN_PISO()

        dibujaElNombreDelModo("Create audience on floor")

        Dim y_del_plano_piso As Double

        Dim paso As Double

        Dim p As punto3d
        Dim p1, p2 As New punto3d

        ' Marker size scales with view distance: with the camera 250 units from
        ' punto_seleccionado, each cross arm extends 2.5 units.
        paso = Calculador.distancia_3d(camara.ubicacion, punto_seleccionado) / 100
        Dim margen As Double
        margen = paso

        Dim vector_director, y_inferior, y_superior As OpenTK.Vector3d
        Dim vector_y As New OpenTK.Vector2
        Dim x_del_planador_en_el_piso, z_del_planador_en_el_piso As Single


        vector_y = New OpenTK.Vector2(mouseX, MouseY)
        ' Unprojecting the mouse position at depth 0 and depth 1 gives a near and a far point;
        ' their difference is the ray direction.
        y_inferior = Util.ScreenToWorld(vector_y, 0)      'vectores de conversion de 2d a 3d de forma rapida
        vector_y = New OpenTK.Vector2(mouseX, MouseY)
        y_superior = Util.ScreenToWorld(vector_y, 1)

        vector_director = y_superior - y_inferior

        ' Ray and floor intersection in GL space, where Y is up: x = x0 - (y0 - h)*dx/dy, with h the
        ' floor height. For example, with h = 0,
        ' near point (2, 10, 0) and direction (1, -5, 0) give x = 2 - 10*1/(-5) = 4. A horizontal
        ' ray makes dy zero and the result not finite, so it is stored only after the downward
        ' check below.
        x_del_planador_en_el_piso = y_inferior.X - (((y_inferior.Y - datosModoPuntoPiso.altura) * vector_director.X) / vector_director.Y)
        z_del_planador_en_el_piso = y_inferior.Z - (((y_inferior.Y - datosModoPuntoPiso.altura) * vector_director.Z) / vector_director.Y)

        y_del_plano_piso = datosModoPuntoPiso.altura

        ' Converts the GL hit to project coordinates: x is unchanged, project y is the negated GL
        ' z, and project z is the floor height.
        p = New punto3d
        p.x = x_del_planador_en_el_piso
        p.y = -z_del_planador_en_el_piso
        p.z = y_del_plano_piso

        ' The candidate is updated and the cursor drawn only when the ray goes downward, the
        ' camera is above the point it looks at and the camera's height is above 0. Otherwise
        ' pCandidato keeps its last value.
        If (y_superior.Y < y_inferior.Y And camara.ubicacion.z > camara.apunta.z And camara.ubicacion.z > 0) Then
            datosModoPuntoPiso.pCandidato.x = p.x
            datosModoPuntoPiso.pCandidato.y = p.y
            datosModoPuntoPiso.pCandidato.z = p.z
            GL.LineWidth(1.0)

            GL.Color3(Color.Black)

            GL.Begin(PrimitiveType.Lines)
            ' Black cross two units wide at the hit point, already in GL coordinates.
            GL.Vertex3(x_del_planador_en_el_piso + 1, y_del_plano_piso, z_del_planador_en_el_piso)
            GL.Vertex3(x_del_planador_en_el_piso - 1, y_del_plano_piso, z_del_planador_en_el_piso)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(x_del_planador_en_el_piso, y_del_plano_piso, z_del_planador_en_el_piso + 1)
            GL.Vertex3(x_del_planador_en_el_piso, y_del_plano_piso, z_del_planador_en_el_piso - 1)
            GL.End()
            Dim pm As New punto3d

            ' pMemoria is stored in project orientation and must be converted before it is drawn
            ' as the red cross.
            pm = punto3d_a_orientacion_open_gl(datosModoPuntoPiso.pMemoria)

            GL.LineWidth(2)
            GL.Color3(Color.Red)
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(pm.x - 1, pm.y, pm.z)
            GL.Vertex3(pm.x + 1, pm.y, pm.z)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(pm.x, pm.y, pm.z - 1)
            GL.Vertex3(pm.x, pm.y, pm.z + 1)
            GL.End()

            Dim p3 As New punto3d
            ' While the second point is being chosen, a blue three-axis cross marks the first
            ' point. A green line then runs from it to the candidate, with both ends drawn at the
            ' first point's height.
            If datosModoAudiencia.getBooleanEligiendoSegundoPunto Then
                p3.x = datosModoPuntoPiso.pCandidato.x
                p3.y = datosModoPuntoPiso.pCandidato.y
                p3.z = datosModoPuntoPiso.pCandidato.z
                GL.Color3(Color.Blue)
                p = datosModoAudiencia.p1
                GL.Begin(PrimitiveType.Lines)
                GL.Vertex3(p.x + margen, p.z, -p.y)
                GL.Vertex3(p.x - margen, p.z, -p.y)
                GL.End()
                GL.Begin(PrimitiveType.Lines)
                GL.Vertex3(p.x, p.z + margen, -p.y)
                GL.Vertex3(p.x, p.z - margen, -p.y)
                GL.End()
                GL.Begin(PrimitiveType.Lines)
                GL.Vertex3(p.x, p.z, -p.y + margen)
                GL.Vertex3(p.x, p.z, -p.y - margen)
                GL.End()
                GL.Color3(Color.Green)
                GL.Begin(PrimitiveType.Lines)
                GL.Vertex3(p.x, p.z, -p.y)
                GL.Vertex3(p3.x, p.z, -p3.y)
                GL.End()

            End If
        End If
        ' This stage is drawn even when the ray check above fails, so both stored points stay
        ' visible whatever the camera angle.
        If datosModoAudiencia.getBooleanEligiendoTercerPunto Then
            GL.Color3(Color.Blue)
            p = datosModoAudiencia.p1
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p.x + margen, p.z, -p.y)
            GL.Vertex3(p.x - margen, p.z, -p.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p.x, p.z + margen, -p.y)
            GL.Vertex3(p.x, p.z - margen, -p.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p.x, p.z, -p.y + margen)
            GL.Vertex3(p.x, p.z, -p.y - margen)
            GL.End()

            p = datosModoAudiencia.p2

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p.x + margen, p.z, -p.y)
            GL.Vertex3(p.x - margen, p.z, -p.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p.x, p.z + margen, -p.y)
            GL.Vertex3(p.x, p.z - margen, -p.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p.x, p.z, -p.y + margen)
            GL.Vertex3(p.x, p.z, -p.y - margen)
            GL.End()
            p1 = datosModoAudiencia.p1
            p2 = datosModoAudiencia.p2
            GL.Color3(Color.Green)
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1.x, p1.z, -p1.y)
            GL.Vertex3(p2.x, p2.z, -p2.y)

            GL.End()

            ' An accepted third point becomes punto_seleccionado, which also changes paso and the
            ' marker size on the next call.
            If datosModoAudiencia.is3erPuntoValido(datosModoPuntoPiso.pCandidato) Then


                punto_seleccionado = datosModoPuntoPiso.pCandidato


                Dim audiencia_temp As New Superficie_de_audiencia

                ' getAudiencia builds the surface from the first two points and this third one.
                ' actualizar_puntos refreshes its p array before p(5), p(3), p(4) and p(6) are
                ' read.
                audiencia_temp = datosModoAudiencia.getAudiencia(punto_seleccionado)
                audiencia_temp.actualizar_puntos()

                GL.Color3(0, 0, 1)
                GL.LineWidth(2)
                ' The line loop joins the vertices in the order given and closes from p(6) back to
                ' p(5).
                GL.Begin(PrimitiveType.LineLoop)
                Dim i As Integer
                i = 5
                GL.Vertex3(audiencia_temp.p(i).x, audiencia_temp.p(i).z, -audiencia_temp.p(i).y)
                i = 3
                GL.Vertex3(audiencia_temp.p(i).x, audiencia_temp.p(i).z, -audiencia_temp.p(i).y)
                i = 4
                GL.Vertex3(audiencia_temp.p(i).x, audiencia_temp.p(i).z, -audiencia_temp.p(i).y)
                i = 6
                GL.Vertex3(audiencia_temp.p(i).x, audiencia_temp.p(i).z, -audiencia_temp.p(i).y)

                GL.End()

            End If


        End If

    End Sub
End Class
