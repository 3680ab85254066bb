' Draws the on-screen feedback for four point-picking modes of the 3D view, one routine per mode,
' each rendering its overlay over the scene. Every routine first labels the mode with
' dibujaElNombreDelModo, then draws crosses as pairs of immediate-mode line segments, turning
' stored world points (x, y, z with z as height) into GL vertices as (x, z, -y). The floor mode
' alone computes its own point: it casts the mouse ray onto a horizontal plane and writes the hit
' into datosModoPuntoPiso.pCandidato. The other modes only read punto_seleccionado and the state
' held in datosModoAudiencia and datosModoPuntoEnWireframe. Text overlays show coordinates divided
' by Config.unidad_de_medida and rounded.
Imports OpenTK
Imports OpenTK.Graphics.OpenGL

Partial Public Class SoundField_Open_Gl
    Inherits GLControl


    ''' <summary>
    ''' Floor-picking overlay. It turns the mouse into a view ray and intersects that ray with the
    ''' plane at datosModoPuntoPiso.altura. When the guard below passes, it stores the hit as
    ''' pCandidato and draws it together with the remembered point, the coordinate readout, the
    ''' hints and the distance.
    ''' </summary>
    Private Sub dibuja_MODO_SELECCIONA_PUNTO_EN_PISO()
        dibujaElNombreDelModo("Mode: Select point on floor")

        Dim punto_lejano As New Vector3d
        Dim punto_cercano As New Vector3d
        Dim punto_cercano2d As New Vector2
        punto_cercano2d = New Vector2(mouseX, MouseY)
        ' Unprojecting the same mouse position at depth 0 and at depth 1 gives two points on the
        ' view ray, and their difference below is the ray direction.
        punto_lejano = Util.ScreenToWorld(punto_cercano2d, 0)
        punto_cercano2d = New Vector2(mouseX, MouseY)
        punto_cercano = Util.ScreenToWorld(punto_cercano2d, 1)
        Dim vector_de_vision As Vector3d
        vector_de_vision = punto_cercano - punto_lejano

        Dim x, y As Single
        ' The two unprojected points give the view ray; these two lines solve where that ray
        ' crosses GL height altura. If vector_de_vision.Y is 0 (looking level) the division has no
        ' finite result, so everything drawn from x and y sits behind the check below.
        x = punto_lejano.X - (punto_lejano.Y - datosModoPuntoPiso.altura) * vector_de_vision.X / vector_de_vision.Y
        y = punto_lejano.Z - (punto_lejano.Y - datosModoPuntoPiso.altura) * vector_de_vision.Z / vector_de_vision.Y

        Dim altura As Double
        altura = datosModoPuntoPiso.altura

        ' Example: punto_lejano (0, 10, 0), direction (2, -5, 4) and altura 0 give x = 0 - 10*2/-5
        ' = 4 and y = 0 - 10*4/-5 = 8, which is the GL point (4, 0, 8). Negating the GL Z turns
        ' this back into world (4, -8, 0), with altura as the world height.
        Dim punto_actual As New punto3d
        punto_actual.x = x
        punto_actual.y = -y
        punto_actual.z = altura
        ' The hit is kept only when the ray heads downward in GL Y and the camera sits above both
        ' the point it aims at and zero height. Otherwise pCandidato keeps its previous value and
        ' nothing below is drawn.
        If punto_cercano.Y < punto_lejano.Y And camara.ubicacion.z > camara.apunta.z And camara.ubicacion.z > 0 Then

            datosModoPuntoPiso.pCandidato.x = punto_actual.x
            datosModoPuntoPiso.pCandidato.y = punto_actual.y
            datosModoPuntoPiso.pCandidato.z = punto_actual.z

            'dibujamos el punto candidato
            GL.LineWidth(1)
            ' The black candidate cross is two segments of length 2 along GL X and Z at floor
            ' height, so its size does not scale with camera distance.
            GL.Color3(Color.Black)
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(x + 1, altura, y)
            GL.Vertex3(x - 1, altura, y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(x, altura, y + 1)
            GL.Vertex3(x, altura, y - 1)
            GL.End()

            'dibujamos el punto MEMORIA = p elegido en la circunferencia
            Dim Pelegido As New punto3d
            Dim PlineaHoriz As New punto3d
            PlineaHoriz = New punto3d
            ' The helper's result is used directly as GL coordinates, so its y is the height. The
            ' red cross is drawn whether or not a point has been clicked yet.
            Pelegido = punto3d_a_orientacion_open_gl(datosModoPuntoPiso.pMemoria)
            GL.LineWidth(2)
            GL.Color3(Color.Red)
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(Pelegido.x - 1, Pelegido.y, Pelegido.z)
            GL.Vertex3(Pelegido.x + 1, Pelegido.y, Pelegido.z)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(Pelegido.x, Pelegido.y, Pelegido.z - 1)
            GL.Vertex3(Pelegido.x, Pelegido.y, Pelegido.z + 1)
            GL.End()

            'ESTO ES EL TEXTO DE PROFUNDIDAD
            Dim textoDeProfundidad As String
            ' Each component is divided by the unit and rounded to one decimal. With
            ' unidad_de_medida 100, x = 253 gives 2.53, times 10 is 25.3, which rounds to 25 and
            ' is shown as 2.5. Math.Round sends halves to the even neighbour by default, so 0.25
            ' units is shown as 0.2.
            textoDeProfundidad = Math.Round((x / Config.unidad_de_medida) * 10) / 10 & " , " & Math.Round((-y / Config.unidad_de_medida) * 10) / 10 & " , " & Math.Round((punto_actual.z / Config.unidad_de_medida) * 10) / 10
            dibujaTextoEnCoordenadas2d(textoDeProfundidad, 10, 33, 15)



            Dim textoInstrucciones As String
            textoInstrucciones = "<Enter>/Speaker - m/mic - a/audience"
            dibujaTextoEnCoordenadas2d(textoInstrucciones, 10, 53, 10)

            Dim textoDistancia As String
            ' The distance appears only after at least one point has been clicked. It is measured
            ' in the world x-y plane between pMemoria and the candidate, ignoring height, then
            ' converted to units and rounded to two decimals. Offsets of 300 and 400 with a unit
            ' of 100 give 500, shown as 5.
            If datosModoPuntoPiso.numeroDePuntosClickeados >= 1 Then
                Dim distanciaEnPantalla As Double
                distanciaEnPantalla = Calculador.distancia2d(datosModoPuntoPiso.pMemoria.x, datosModoPuntoPiso.pMemoria.y, datosModoPuntoPiso.pCandidato.x, datosModoPuntoPiso.pCandidato.y)
                distanciaEnPantalla = distanciaEnPantalla / Config.unidad_de_medida
                distanciaEnPantalla = (Math.Round(distanciaEnPantalla * 100)) / 100
                textoDistancia = "distance: " & distanciaEnPantalla
                dibujaTextoEnCoordenadas2d(textoDistancia, 10, 97, 10)

            End If

            Dim textoPasteSpeaker As String
            ' The paste hint appears only while copied speakers exist, and it asks the user to
            ' choose a point until one has been clicked.
            If project.numeroDeSpeakersCopiados > 0 Then
                If datosModoPuntoPiso.numeroDePuntosClickeados >= 1 Then
                    textoPasteSpeaker = "Press V to paste speakers"
                Else
                    textoPasteSpeaker = "Choose a point to paste speakers"
                End If
                dibujaTextoEnCoordenadas2d(textoPasteSpeaker, 10, 67, 10)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Audience overlay: a red 3D cross marks the hovered point. Depending on which point of the
    ''' audience surface is being chosen, it then draws the points already placed in blue, a green
    ''' guide line, and, for a valid third point, the outline of the candidate surface.
    ''' </summary>
    Public Sub dibuja_MODO_AUDIENCIA()
        dibujaElNombreDelModo("Audience mode")
        ' Line width and colour are GL state that persists, so they also apply to whatever is
        ' drawn later until something resets them.
        GL.LineWidth(5)
        GL.Color3(Color.Red)

        Dim p2 As New punto3d
        Dim p1 As New punto3d
        ' The cross size scales with the camera's distance to the hovered point, so the cross
        ' keeps roughly the same size on screen. A distance of 800 gives arms of 8 on each side.
        ' The same size is reused for the p1 and p2 crosses below.
        Dim d As Double = (Calculador.distancia_3d(camara.ubicacion, punto_seleccionado) / 100)
        Dim tamano As Double = d


        Dim pGuardado1 As New punto3d
        Dim pGuardado2 As New punto3d


        GL.Begin(PrimitiveType.Lines)
        ' World (x, y, z) becomes GL (x, z, -y): GL Y holds the height and the negated world y
        ' goes onto GL Z. The three segments lie along the three GL axes.
        GL.Vertex3(punto_seleccionado.x + tamano, punto_seleccionado.z, -punto_seleccionado.y)
        GL.Vertex3(punto_seleccionado.x - tamano, punto_seleccionado.z, -punto_seleccionado.y)
        GL.End()
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z + tamano, -punto_seleccionado.y)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z - tamano, -punto_seleccionado.y)
        GL.End()
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y + tamano)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y - tamano)
        GL.End()

        'primero toy viendo si esta en modo eligiendo punto2, o sea que ya eligio el 1ro el usuario
        'En caso de que si, entonces muestro en azul el primer punto y ademas dibujo una linea verde
        ' La linea verde es la que sigue el mouse y me muestra teentativamente donde p3 va a quedar.
        If datosModoAudiencia.getBooleanEligiendoSegundoPunto Then


            GL.Color3(Color.Blue)

            p1 = datosModoAudiencia.p1

            'El punto 1 ya esta ubicado, por lo tanto lo muestro en 3d con cruz azul
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1.x + tamano, p1.z, -p1.y)
            GL.Vertex3(p1.x - tamano, p1.z, -p1.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1.x, p1.z + tamano, -p1.y)
            GL.Vertex3(p1.x, p1.z - tamano, -p1.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1.x, p1.z, -p1.y + tamano)
            GL.Vertex3(p1.x, p1.z, -p1.y - tamano)
            GL.End()


            GL.Color3(Color.Green)

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1.x, p1.z, -p1.y)
            ' Both ends of the guide use p1's height, so the line stays level at p1 even when the
            ' hovered point is higher or lower.
            GL.Vertex3(punto_seleccionado.x, p1.z, -punto_seleccionado.y)
            GL.End()

        End If

        'Si el usuario eligio el segundo punto, entonces dibujo en azul ambos puntos
        'y una linea verde que sigue al ultimo punto elegido.
        If datosModoAudiencia.getBooleanEligiendoTercerPunto Then


            GL.Color3(Color.Blue)

            'Primero el P1
            p1 = datosModoAudiencia.p1

            'El punto 1 ya esta ubicado, por lo tanto lo muestro en 3d con cruz azul
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1.x + tamano, p1.z, -p1.y)
            GL.Vertex3(p1.x - tamano, p1.z, -p1.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1.x, p1.z + tamano, -p1.y)
            GL.Vertex3(p1.x, p1.z - tamano, -p1.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1.x, p1.z, -p1.y + tamano)
            GL.Vertex3(p1.x, p1.z, -p1.y - tamano)
            GL.End()

            'Ahora el P2
            p1 = datosModoAudiencia.p2
            ' p1 now holds p2, so the same cross code marks the second point.
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1.x + tamano, p1.z, -p1.y)
            GL.Vertex3(p1.x - tamano, p1.z, -p1.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1.x, p1.z + tamano, -p1.y)
            GL.Vertex3(p1.x, p1.z - tamano, -p1.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1.x, p1.z, -p1.y + tamano)
            GL.Vertex3(p1.x, p1.z, -p1.y - tamano)
            GL.End()

            'Ahora dibujamos la linea que une a ambos puntos. Este sera el puntos 3, que debemos asegurar que 
            'no este bajo a la linea formada por el P1 y el P2
            pGuardado1 = datosModoAudiencia.p1
            pGuardado2 = datosModoAudiencia.p2
            GL.Color3(Color.Green)

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(pGuardado1.x, pGuardado1.z, -pGuardado1.y)
            GL.Vertex3(pGuardado2.x, pGuardado2.z, -pGuardado2.y)
            GL.End()

            'Si el punto 3, esta siendo apuntado es un lugar donde puede ir, debemos pedir escribir el valor de la profundidad
            'Tambien es donde debemos generar la superficie de audiencia de simpleDirect
            If datosModoAudiencia.is3erPuntoValido(punto_seleccionado) Then


                ' The candidate surface is built from the stored points and the hovered point only
                ' for display; nothing here saves it.
                Dim audienciaCandidata As New Superficie_de_audiencia
                audienciaCandidata = datosModoAudiencia.getAudiencia(punto_seleccionado)
                'Esto me permite ver todos los puntos con el nuevo espesor
                audienciaCandidata.actualizar_puntos()

                GL.Color3(0, 0, 1)
                GL.LineWidth(2)

                ' The closed loop runs through four of the surface's points in the order 5, 3, 4,
                ' 6, and this order decides which points are joined by edges.
                GL.Begin(PrimitiveType.LineLoop)
                Dim i As Integer = 5
                GL.Vertex3(audienciaCandidata.p(i).x, audienciaCandidata.p(i).z, -audienciaCandidata.p(i).y)
                i = 3
                GL.Vertex3(audienciaCandidata.p(i).x, audienciaCandidata.p(i).z, -audienciaCandidata.p(i).y)

                i = 4
                GL.Vertex3(audienciaCandidata.p(i).x, audienciaCandidata.p(i).z, -audienciaCandidata.p(i).y)
                i = 6
                GL.Vertex3(audienciaCandidata.p(i).x, audienciaCandidata.p(i).z, -audienciaCandidata.p(i).y)
                GL.End()


            End If
        End If

    End Sub

    ''' <summary>
    ''' Line-picking overlay: it shows the candidate point of datosModoPuntoEnWireframe as rounded
    ''' coordinates and draws a blue cross at the hovered point. Once a first point is chosen, it
    ''' also draws a red cross at that point. Apart from the label, its steps match the end-point
    ''' mode.
    ''' </summary>
    Public Sub dibuja_MODO_SELECCIONA_PUNTO_EN_LINEA()
        dibujaElNombreDelModo("Mode: Select point in line")

        Dim punto As New punto3d
        ' The fields are copied into a new punto3d, so the rounding below leaves pCandidato
        ' unchanged.
        punto.x = datosModoPuntoEnWireframe.pCandidato.x
        punto.y = datosModoPuntoEnWireframe.pCandidato.y
        punto.z = datosModoPuntoEnWireframe.pCandidato.z

        ' Each component is converted to units and rounded to one decimal, and the readout keeps
        ' the world order x, y, z.
        punto.x = Math.Round((punto.x / Config.unidad_de_medida) * 10) / 10
        punto.y = Math.Round((punto.y / Config.unidad_de_medida) * 10) / 10
        punto.z = Math.Round((punto.z / Config.unidad_de_medida) * 10) / 10

        Dim textoDeProfundidad As String
        ' muestro como texto en un coordenada horizontal y vertical absolutas. (en este caso 10 y 30)
        textoDeProfundidad = punto.x & " , " & punto.y & " , " & punto.z
        Dim coordenada_horizontal_fija As Int32 = 10
        Dim coordenada_vertical_fija As Int32 = 30
        Dim font_size As Int32 = 20
        ' The text sits at fixed screen position 10, 30 in font size 20, whatever the mouse
        ' position.
        dibujaTextoEnCoordenadas2d(textoDeProfundidad, coordenada_horizontal_fija, coordenada_vertical_fija, font_size)

        ' Aca muestro el punto elegido cercano.
        Dim d As Double
        ' The hover cross uses width 7, and because this GL state carries over, the red cross
        ' below is drawn at the same width.
        GL.LineWidth(7)
        GL.Color3(Color.Blue)
        Dim punto_elegido_hoverAhora = New punto3d
        ' This is the same distance-scaled size as in the audience mode. The red cross recomputes
        ' it from its own distance, so the two crosses can differ in size.
        d = Calculador.distancia_3d(camara.ubicacion, punto_seleccionado) / 100
        Dim tamano As Double = d
        Dim p1 As New punto3d
        Dim p2 As New punto3d


        GL.Color3(Color.Blue)
        GL.Begin(PrimitiveType.Lines)
        ' The hovered point is stored in world orientation, so it is mapped inline to GL (x, z,
        ' -y).
        GL.Vertex3(punto_seleccionado.x + tamano, punto_seleccionado.z, -punto_seleccionado.y)
        GL.Vertex3(punto_seleccionado.x - tamano, punto_seleccionado.z, -punto_seleccionado.y)
        GL.End()
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z + tamano, -punto_seleccionado.y)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z - tamano, -punto_seleccionado.y)
        GL.End()
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y + tamano)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y - tamano)
        GL.End()


        ' The red cross appears only after the first point has been chosen.
        If datosModoPuntoEnWireframe.booleanP1Elegido Then
            d = Calculador.distancia_3d(camara.ubicacion, datosModoPuntoEnWireframe.pElegido) / 100
            tamano = d
            Dim p1_draw As New punto3d
            ' The helper's result is used directly as GL coordinates, so unlike punto_seleccionado
            ' the cross uses its x, y and z as they are.
            p1_draw = punto3d_a_orientacion_open_gl(datosModoPuntoEnWireframe.pElegido)


            GL.Color3(Color.Red)
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1_draw.x + tamano, p1_draw.y, p1_draw.z)
            GL.Vertex3(p1_draw.x - tamano, p1_draw.y, p1_draw.z)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1_draw.x, p1_draw.y + tamano, p1_draw.z)
            GL.Vertex3(p1_draw.x, p1_draw.y - tamano, p1_draw.z)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1_draw.x, p1_draw.y, p1_draw.z + tamano)
            GL.Vertex3(p1_draw.x, p1_draw.y, p1_draw.z - tamano)
            GL.End()

        End If
    End Sub

    ''' <summary>
    ''' End-point overlay with the same steps as the line mode: a rounded readout of the candidate,
    ''' a distance-scaled blue hover cross, and a red cross at pElegido once booleanP1Elegido is
    ''' set.
    ''' </summary>
    Public Sub dibuja_MODO_SELECCIONA_PUNTO_EN_WIREFRAME()
        dibujaElNombreDelModo("Mode: Select end point of line")

        Dim punto As New punto3d
        ' The copy keeps the rounding below off pCandidato.
        punto.x = datosModoPuntoEnWireframe.pCandidato.x
        punto.y = datosModoPuntoEnWireframe.pCandidato.y
        punto.z = datosModoPuntoEnWireframe.pCandidato.z

        ' Example: z = 175 with a unit of 100 gives 17.5, which rounds to 18 by banker's rounding
        ' and is shown as 1.8.
        punto.x = Math.Round((punto.x / Config.unidad_de_medida) * 10) / 10
        punto.y = Math.Round((punto.y / Config.unidad_de_medida) * 10) / 10
        punto.z = Math.Round((punto.z / Config.unidad_de_medida) * 10) / 10

        ' muestro como texto en una coordenada horizontal y vertical absolutas. (en este caso 10 y 30)
        Dim textoDeProfundidad As String
        textoDeProfundidad = punto.x & " , " & punto.y & " , " & punto.z
        Dim coordenada_horizontal_fija As Int32 = 10
        Dim coordenada_vertical_fija As Int32 = 30
        Dim font_size As Int32 = 20
        dibujaTextoEnCoordenadas2d(textoDeProfundidad, coordenada_horizontal_fija, coordenada_vertical_fija, font_size)

        ' Aca muestro el punto elegido cercano.
        Dim d As Double
        GL.LineWidth(7)
        GL.Color3(Color.Blue)
        Dim punto_elegido_hoverAhora = New punto3d
        ' Dividing by 100 keeps the cross at roughly constant screen size; a camera 300 away gives
        ' arms of 3.
        d = Calculador.distancia_3d(camara.ubicacion, punto_seleccionado) / 100
        Dim tamano As Double = d
        Dim p1 As New punto3d
        Dim p2 As New punto3d


        GL.Color3(Color.Blue)
        GL.Begin(PrimitiveType.Lines)
        ' The world point is mapped to GL as (x, z, -y), with each segment along one GL axis.
        GL.Vertex3(punto_seleccionado.x + tamano, punto_seleccionado.z, -punto_seleccionado.y)
        GL.Vertex3(punto_seleccionado.x - tamano, punto_seleccionado.z, -punto_seleccionado.y)
        GL.End()
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z + tamano, -punto_seleccionado.y)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z - tamano, -punto_seleccionado.y)
        GL.End()
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y + tamano)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y - tamano)
        GL.End()

        If datosModoPuntoEnWireframe.booleanP1Elegido Then
            ' The size is recomputed from the chosen point's own distance, so a far first point
            ' gets a larger red cross.
            d = Calculador.distancia_3d(camara.ubicacion, datosModoPuntoEnWireframe.pElegido) / 100
            tamano = d
            Dim p1_draw As New punto3d
            ' The helper returns GL-oriented values, so no inline axis swap follows.
            p1_draw = punto3d_a_orientacion_open_gl(datosModoPuntoEnWireframe.pElegido)


            GL.Color3(Color.Red)
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1_draw.x + tamano, p1_draw.y, p1_draw.z)
            GL.Vertex3(p1_draw.x - tamano, p1_draw.y, p1_draw.z)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1_draw.x, p1_draw.y + tamano, p1_draw.z)
            GL.Vertex3(p1_draw.x, p1_draw.y - tamano, p1_draw.z)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1_draw.x, p1_draw.y, p1_draw.z + tamano)
            GL.Vertex3(p1_draw.x, p1_draw.y, p1_draw.z - tamano)
            GL.End()

        End If
    End Sub
End Class
