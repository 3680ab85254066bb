' Draws the OpenGL scene each frame, along with the 2D text and highlight overlays for the current
' working mode. dibuja_EL_MUNDO controls the order: a sky/ground background, the model, then the
' overlay for the active mode, then optional diagnostics. World points (x, y, z) with z up are
' sent to GL as (x, z, -y). The floor picker inverts that mapping. Text queued in
' datosParaTextoEnLote while the frame is built is drawn in one batch at the end of
' dibuja_EL_MUNDO, and the queue is emptied there.
Imports OpenTK.Graphics.OpenGL

Partial Public Class SoundField_Open_Gl
    Inherits OpenTK.GLControl


    'si el modoEvaluación, muestra tiempos por el costo computacional,
    'por default es false, pero uno le setea true para evaluar

    'Este bloque  de funciones tienen como finalidad revisar que modo de trabajo se ha seleccionado 

#Region "Modo Audiencia Mouse"
    ''' <summary>
    ''' While the user is picking an audience, outlines the hovered candidate plane in red. Once an
    ''' audience is being edited, outlines it in blue and shows which dimension the mouse drag
    ''' changes, with its current value.
    ''' </summary>
    Public Sub dibuja_MODO_AUDIENCIA_MOUSE()

        dibujaElNombreDelModo("Mode: Audience modification")

        Dim xx As Integer = 10
        Dim yy As Integer = 20

        If datosModoAudienciaMouse.seleccionandoAudiencia = True Then
            dibujaTextoEnCoordenadas2d("Choose audience", xx, yy, 0)
            'supongo que si tiene cero, aún no ha elegido una audiencia para modificar
            If datosModoAudienciaMouse.numeroCandidato <> 0 Then
                ' A candidate number of 0 is treated as "nothing hovered", so plane 0 can never be
                ' highlighted as a candidate.
                Dim i As Integer = datosModoAudienciaMouse.numeroCandidato
                GL.Color3(Convert.d_255(255), Convert.d_255(0), Convert.d_255(0))
                GL.LineWidth(5)
                ' The outline joins the plane's points 5, 3, 4 and 6 in that order, and LineLoop
                ' closes it back to point 5. Changing the order would draw crossed edges instead
                ' of the border.
                GL.Begin(PrimitiveType.LineLoop)
                Dim ii As Integer = 5
                ' World z becomes GL y and world y becomes negated GL z. This is the same mapping
                ' used by every vertex in this file.
                GL.Vertex3(project.plano(i).p(ii).x, project.plano(i).p(ii).z, -project.plano(i).p(ii).y)
                ii = 3
                GL.Vertex3(project.plano(i).p(ii).x, project.plano(i).p(ii).z, -project.plano(i).p(ii).y)
                ii = 4
                GL.Vertex3(project.plano(i).p(ii).x, project.plano(i).p(ii).z, -project.plano(i).p(ii).y)
                ii = 6
                GL.Vertex3(project.plano(i).p(ii).x, project.plano(i).p(ii).z, -project.plano(i).p(ii).y)
                GL.End()
            End If
        End If

        ' The editing outline uses the same point order as the candidate outline, but in blue, so
        ' the two states can be told apart.
        If datosModoAudienciaMouse.modificandoAudiencia = True Then
            Dim i As Integer = datosModoAudienciaMouse.numeroDeAudiencia
            Dim audi As Superficie_de_audiencia = project.plano(i)
            dibujaTextoEnCoordenadas2d("1-Rotation 2-Inclination 3-h 4-L 5-W1 6-W2", xx, yy, 0)
            xx = xx + 0
            yy = yy + 15
            Dim texto As String = ""
            ' These checks are independent Ifs, so if several flags are true the last one wins. If
            ' none is set, an empty string is drawn.
            If datosModoAudienciaMouse.modificandoRotacion Then
                texto = "Drag for Rotation (R=" & Math.Floor(audi.getRotacion * 10) / 10 & ")"
            End If
            If datosModoAudienciaMouse.modificandoInclinacion Then
                texto = "Drag for Inclination (I=" & Math.Floor(audi.getAlfa * 10) / 10 & ")"
            End If
            If datosModoAudienciaMouse.modificandoH Then
                ' Lengths are divided by unidad_de_medida and truncated to one decimal; rotation
                ' and inclination are not divided. For example, with unidad_de_medida = 1 and getH
                ' = 2.47, floor(24.7)/10 shows H=2.4.
                texto = "Drag for Height (H=" & Math.Floor(audi.getH / unidad_de_medida * 10) / 10 & ")"
            End If
            If datosModoAudienciaMouse.modificandoL Then
                texto = "Drag for Length (L=" & Math.Floor(audi.L / unidad_de_medida * 10) / 10 & ")"
            End If
            If datosModoAudienciaMouse.modificandoW1 Then
                texto = "Drag for Width 1 (W1=" & Math.Floor(audi.ancho1 / unidad_de_medida * 10) / 10 & ")"
            End If
            If datosModoAudienciaMouse.modificandoW2 Then
                texto = "Drag for Width 2 (W2=" & Math.Floor(audi.ancho2 / unidad_de_medida * 10) / 10 & ")"
            End If
            dibujaTextoEnCoordenadas2d(texto, xx, yy, 0)
            GL.Color3(Convert.d_255(0), Convert.d_255(0), Convert.d_255(250))
            GL.LineWidth(5)
            GL.Begin(PrimitiveType.LineLoop)
            Dim ii As Integer = 5

            GL.Vertex3(project.plano(i).p(ii).x, project.plano(i).p(ii).z, -project.plano(i).p(ii).y)
            ii = 3
            GL.Vertex3(project.plano(i).p(ii).x, project.plano(i).p(ii).z, -project.plano(i).p(ii).y)
            ii = 4
            GL.Vertex3(project.plano(i).p(ii).x, project.plano(i).p(ii).z, -project.plano(i).p(ii).y)
            ii = 6
            GL.Vertex3(project.plano(i).p(ii).x, project.plano(i).p(ii).z, -project.plano(i).p(ii).y)
            GL.End()
        End If

    End Sub
#End Region

#Region "Modo Rotar Speaker con Mouse"
    ''' <summary>
    ''' Shows drag instructions for the rotating-speaker mode, then the selected speaker's rotation
    ''' and inclination. The hint is placed at y = 20 and y = 50 so it does not overlap the status
    ''' line at y = 35.
    ''' </summary>
    Public Sub dibuja_MODO_ROTAR_SPEAKER_CON_MOUSE()

        dibujaElNombreDelModo("Mode: Rotating Speaker")

        Dim xx As Integer = 10
        Dim yy As Integer = 20

        If datosModoRotarSpeaker.inclinando = True Then
            dibujaTextoEnCoordenadas2d("Drag vertically for inclination", xx, yy, 0)
        Else
            dibujaTextoEnCoordenadas2d("Drag horizontally for rotation", xx, yy, 0)
            dibujaTextoEnCoordenadas2d("R for inclination", xx, yy + 30, 0)
        End If

        ' The rotation shown is the negated z rotation of the speaker's shape, and the inclination
        ' is its y rotation. Both are printed unrounded.
        Dim texto As String = "Spk " & datosModoRotarSpeaker.numeroDeSpeaker & " Rot: " & -project.speaker(datosModoRotarSpeaker.numeroDeSpeaker).forma.getRotacion_z
        texto &= " Incl: " & project.speaker(datosModoRotarSpeaker.numeroDeSpeaker).forma.getRotacion_y
        Dim xr As Integer = 10
        Dim yr As Integer = 35

        dibujaTextoEnCoordenadas2d(texto, xr, yr, 0)
    End Sub

#End Region

#Region "Modo Midiendo"
    ''' <summary>
    ''' Draws a red 3D cross at the point being selected. After the first point is fixed, it also
    ''' draws a blue cross at that point, a green segment joining the two, and their distance.
    ''' </summary>
    Public Sub dibuja_MODO_MIDIENDO()
        dibujaElNombreDelModo("Mode: Measuring")
        'dibuja un punto donde seleccianaste
        'dibuja una línea entre el punto seleccionado anteriormente y el punto que estas seleccionando
        GL.LineWidth(5)
        GL.Color3(Drawing.Color.Blue)

        ' Cross arms are the camera-to-point distance divided by 100. A point 500 units away gets
        ' arms 5 units long on each side, so the marker keeps a similar size on screen as the
        ' camera moves.
        Dim dist_3d As Double = Calculador.distancia_3d(camara.ubicacion, punto_seleccionado) / 100
        Dim distancia_al_punto_actual = dist_3d

        Dim ee, IntersecPoint As New punto3d
        Dim p, Q As New punto3d
        Dim pEncontrado As Boolean
        Dim p2 As punto3d
        ' Each cross is three segments centred on the point, along GL x, GL y (world z) and GL z
        ' (world y).
        If datosModoMidiendo.booleanP1Elegido = False Then

            GL.Color3(Drawing.Color.Red)
            GL.Begin(PrimitiveType.Lines)

            GL.Vertex3(punto_seleccionado.x + distancia_al_punto_actual, punto_seleccionado.z, -punto_seleccionado.y)
            GL.Vertex3(punto_seleccionado.x - distancia_al_punto_actual, punto_seleccionado.z, -punto_seleccionado.y)
            GL.End()

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z + distancia_al_punto_actual, -punto_seleccionado.y)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z - distancia_al_punto_actual, -punto_seleccionado.y)
            GL.End()

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y + distancia_al_punto_actual)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y - distancia_al_punto_actual)
            GL.End()

        ElseIf datosModoMidiendo.booleanP1Elegido Then

            ' datosModoMidiendo.p1 is held as an Object and must be a punto3d here, otherwise
            ' DirectCast throws.
            p2 = DirectCast(datosModoMidiendo.p1, punto3d)

            GL.Color3(Drawing.Color.Blue)
            GL.Begin(PrimitiveType.Lines)

            GL.Vertex3(p2.x + distancia_al_punto_actual, p2.z, -p2.y)
            GL.Vertex3(p2.x - distancia_al_punto_actual, p2.z, -p2.y)
            GL.End()

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p2.x, p2.z + distancia_al_punto_actual, -p2.y)
            GL.Vertex3(p2.x, p2.z - distancia_al_punto_actual, -p2.y)
            GL.End()

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p2.x, p2.z, -p2.y + distancia_al_punto_actual)
            GL.Vertex3(p2.x, p2.z, -p2.y - distancia_al_punto_actual)
            GL.End()

            GL.Color3(Drawing.Color.Red)
            GL.Begin(PrimitiveType.Lines)

            GL.Vertex3(punto_seleccionado.x + distancia_al_punto_actual, punto_seleccionado.z, -punto_seleccionado.y)
            GL.Vertex3(punto_seleccionado.x - distancia_al_punto_actual, punto_seleccionado.z, -punto_seleccionado.y)
            GL.End()

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z + distancia_al_punto_actual, -punto_seleccionado.y)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z - distancia_al_punto_actual, -punto_seleccionado.y)
            GL.End()

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y + distancia_al_punto_actual)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y - distancia_al_punto_actual)
            GL.End()


            ' The green segment runs from the first point to the current point; its length is the
            ' distance shown below.
            GL.Color3(Drawing.Color.Green)
            GL.Begin(PrimitiveType.Lines)

            GL.Vertex3(p2.x, p2.z, -p2.y)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y)
            GL.End()


            Dim rojoTexto As Integer = Colores.colorTextoNormalEnOpenGl.R
            Dim verdeTexto As Integer = Colores.colorTextoNormalEnOpenGl.G
            Dim azulTexto As Integer = Colores.colorTextoNormalEnOpenGl.B

            Dim unt As String
            ' A unit value of exactly 1 is labelled meters; any other value is labelled feet.
            If unidad_de_medida = 1 Then
                unt = " m."

            Else
                unt = " ft."
            End If
            Dim distancia As Double = Calculador.distancia_3d(punto_seleccionado, DirectCast(datosModoMidiendo.p1, punto3d))
            distancia = distancia / unidad_de_medida
            ' Math.Round uses banker's rounding by default, so a distance of 7.26 with
            ' unidad_de_medida = 1 becomes Round(72.6)/10 = 7.3. An exact half such as 72.5 rounds
            ' to the even 72, giving 7.2.
            distancia = Math.Round(distancia * 10) / 10
            Dim txt33 As String = "Distance: " & distancia & unt
            dibujaTextoEnCoordenadas2d(txt33, 10, 35, 12)
        End If

    End Sub

#End Region

#Region "Modo Mover Speaker"
    ''' <summary>
    ''' Casts a ray through screen pixel (px, py) and returns where it meets the floor (GL y = 0) as
    ''' a world punto3d with z = 0. Callers DirectCast the Object result back to punto3d.
    ''' </summary>
    Public Function getPuntoEnPisoFromPuntoEnPantalla(ByVal px As Integer, ByVal py As Integer) As Object
        Dim puntoEnPiso As punto3d
        Dim direccion, lejos, cerca As OpenTK.Vector3d
        Dim xPiso, zPiso As Single
        Dim puntoPantalla As New OpenTK.Vector2(px, py)
        ' Unprojecting the same pixel at depth 0 and depth 1 gives the near and far ends of the
        ' pick ray.
        cerca = Util.ScreenToWorld(puntoPantalla, 0)
        puntoPantalla = New OpenTK.Vector2(px, py)
        lejos = Util.ScreenToWorld(puntoPantalla, 1)
        direccion = lejos - cerca
        ' These lines solve cerca + t*direccion for GL y = 0, where t = -cerca.Y/direccion.Y. With
        ' cerca = (0, 10, 0) and lejos = (2, 6, -4), direccion = (2, -4, -4), so t = 2.5 and the
        ' result is x = 5, z = -10. If the ray is parallel to the floor, direccion.Y is 0 and the
        ' Double division yields Infinity or NaN rather than an exception.
        xPiso = CSng(cerca.X - cerca.Y * direccion.X / direccion.Y)
        zPiso = CSng(cerca.Z - cerca.Y * direccion.Z / direccion.Y)
        puntoEnPiso = New punto3d
        puntoEnPiso.x = xPiso
        ' Undoes the drawing mapping: GL z = -world y, so world y = -zPiso. The example above
        ' gives world point (5, 10, 0).
        puntoEnPiso.y = -zPiso
        puntoEnPiso.z = 0
        Return puntoEnPiso
    End Function

    ''' <summary>
    ''' Shows the moved speaker's floor position in display units, rounded to one decimal. For
    ''' example, x = 3.14159 becomes 3.1.
    ''' </summary>
    Public Sub dibuja_MODO_MOVER_SPEAKER()
        dibujaElNombreDelModo("Mode: Move speaker by mouse")
        Dim puntoMouse As New punto3d
        puntoMouse = DirectCast(getPuntoEnPisoFromPuntoEnPantalla(mouseX, MouseY), punto3d)
        Dim ubicacion As punto3d
        Dim posicionTexto As New Point
        Dim xx As Integer = 10
        Dim yy As Integer = 20
        posicionTexto.X = xx
        posicionTexto.Y = yy
        ubicacion = New punto3d
        ubicacion.x = project.speaker(datosModoMoverSpeaker.n).forma.ubicacion.x / unidad_de_medida
        ubicacion.y = project.speaker(datosModoMoverSpeaker.n).forma.ubicacion.y / unidad_de_medida
        ubicacion.x = Math.Round(ubicacion.x * 10) / 10
        ubicacion.y = Math.Round(ubicacion.y * 10) / 10
        ' The text is only queued here; dibuja_EL_MUNDO draws it in the final batch pass and then
        ' clears the queue.
        datosParaTextoEnLote.tragateTextoYPunto("Speaker location: " & ubicacion.x & " , " & ubicacion.y, posicionTexto)
    End Sub
#End Region

#Region "Modo AJUSTE POSICION SPEAKER"
    ''' <summary>
    ''' Draws red, green and blue axes, 4 units long, through the selected speaker, aligned with the
    ''' speaker's own orientation. Nothing is drawn if that speaker is off.
    ''' </summary>
    Public Sub dibuja_MODO_AJUSTE_POSICION_SPEAKER()
        dibujaElNombreDelModo("Mode: Speaker fine adjustement")


        If project.speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).isOn = False Then
            Exit Sub
        End If

        ''dibujo los ejes en el ultimo speaker
        Dim fr As Wireframe = project.speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).forma

        ' The array has indexes 0 to 3, but only 1 to 3 are filled and used: 1 is x, 2 is y, 3 is
        ' z.
        Dim eje(3) As Linea
        For i As Integer = 1 To 3 Step 1
            eje(i) = New Linea
        Next

        ' Each axis runs from -l/2 to +l/2 along its own coordinate, so with l = 4 it spans -2 to
        ' 2 around the speaker.
        Dim l As Double = 4
        ''las longitudes de los ejes en el plano donde esta
        eje(1).p1.x = -l / 2
        eje(1).p2.x = l / 2

        eje(2).p1.y = -l / 2
        eje(2).p2.y = l / 2

        eje(3).p1.z = -l / 2
        eje(3).p2.z = l / 2
        ''aquí tengo los tres ejes con las coordenadas del frame

        Dim p11, p22 As New punto3d

        GL.LineWidth(5)
        ''ahora roto los ejes con la rotación del plano donde estan
        For i As Integer = 1 To 3 Step 1
            ' Endpoints are rotated about x, then y, then z, and only then translated to the
            ' speaker's location. Changing this order would point the axes in a different
            ' direction for combined rotations.
            eje(i).p1 = rotar_en_x(eje(i).p1, CDbl(fr.getRotacion_x))
            eje(i).p1 = rotar_en_y(eje(i).p1, CDbl(fr.getRotacion_y))
            eje(i).p1 = rotar_en_z(eje(i).p1, CDbl(fr.getRotacion_z))

            eje(i).p2 = rotar_en_x(eje(i).p2, CDbl(fr.getRotacion_x))
            eje(i).p2 = rotar_en_y(eje(i).p2, CDbl(fr.getRotacion_y))
            eje(i).p2 = rotar_en_z(eje(i).p2, CDbl(fr.getRotacion_z))

            ''y los traslado
            eje(i).p1.x = eje(i).p1.x + fr.getUbicacionX
            eje(i).p1.y = eje(i).p1.y + fr.getUbicacionY
            eje(i).p1.z = eje(i).p1.z + fr.getUbicacionZ
            eje(i).p2.x = eje(i).p2.x + fr.getUbicacionX
            eje(i).p2.y = eje(i).p2.y + fr.getUbicacionY
            eje(i).p2.z = eje(i).p2.z + fr.getUbicacionZ

            ' Conversion to GL orientation happens only after rotation and translation, because
            ' those use world coordinates.
            p11 = punto3d_a_orientacion_open_gl(eje(i).p1)
            p22 = punto3d_a_orientacion_open_gl(eje(i).p2)

            ' Red, green and blue mark the speaker's local x, y and z axes.
            If i = 1 Then
                GL.Color3(Drawing.Color.Red)
            ElseIf i = 2 Then
                GL.Color3(Drawing.Color.Green)
            Else
                GL.Color3(Drawing.Color.Blue)
            End If


            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p11.x, p11.y, p11.z)
            GL.Vertex3(p22.x, p22.y, p22.z)
            GL.End()
        Next


    End Sub

#End Region

#Region "DIBUJAEL MUNDO"
    ''' <summary>
    ''' Builds one frame. The background goes first, then the model, then the mode overlay or the
    ''' SPL paint, then drawings, diagnostics and the batched text last, so text sits on top of
    ''' everything.
    ''' </summary>
    Public Sub dibuja_EL_MUNDO()

        GL.ClearColor(coloresUI.clearcolor)


        Dim sw As Stopwatch = Stopwatch.StartNew()


        ' The sky is drawn first with depth writes off, so later geometry always covers it.
        dibuja_cielo()


        dibuja_grilla()

        dibuja_los_ejes()


        'modo como que soy
        'A) ¿laser?

        dibujaTextura()


        dibujaSpeakers2()
        ' The fine-adjustment axes are drawn straight after the speakers, outside the mode chain
        ' below. In that mode the chain's final Else therefore also runs, and so it does for
        ' MODO_COVERAGE_THE_MOVIE.
        If modo_de_trabajo = MODO_AJUSTE_POSICION_SPEAKER Then
            dibuja_MODO_AJUSTE_POSICION_SPEAKER()
        End If

        If laserEnabled Then
            dibuja_laser_cajas()
        End If

        dibujaMicrofonos()

        dibuja_audiencias()

        dibuja_Informacion_if_solo()

        If modo_de_trabajo = MODO_AUDIENCIA Then
            dibuja_MODO_AUDIENCIA()
        ElseIf modo_de_trabajo = MODO_AUDIENCIA_EN_PISO Then
            dibuja_MODO_AUDIENCIA_EN_PISO()
        ElseIf modo_de_trabajo = MODO_AUDIENCIA_MOUSE Then
            dibuja_MODO_AUDIENCIA_MOUSE()
        ElseIf modo_de_trabajo = MODO_MIDIENDO Then
            dibuja_MODO_MIDIENDO()
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_PISO Then
            dibuja_MODO_SELECCIONA_PUNTO_EN_PISO()

        ElseIf modo_de_trabajo = MODO_ROTAR_SPEAKER_CON_MOUSE Then
            dibuja_MODO_ROTAR_SPEAKER_CON_MOUSE()
        ElseIf modo_de_trabajo = MODO_SELECCIONA_SPEAKER Then
            dibuja_MODO_SELECCIONA_SPEAKER()

        ElseIf modo_de_trabajo = MODO_ESFERA Then
            ' In sphere mode, the sphere is drawn only when auto_paint is on.
            If auto_paint Then
                dibuja_MODO_ESFERA()
            End If
        ElseIf modo_de_trabajo = MODO_SOMBRAS Then
            dibuja_MODO_SOMBRAS()
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_WIREFRAME Then
            dibuja_MODO_SELECCIONA_PUNTO_EN_WIREFRAME()
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_LINEA Then
            dibuja_MODO_SELECCIONA_PUNTO_EN_LINEA()
        ElseIf modo_de_trabajo = MODO_RECTANGULO_SELECCIONADOR Then
            dibuja_MODO_RECTANGULO_SELECCIONADOR()
        ElseIf modo_de_trabajo = MODO_MOVER_SPEAKER Then
            dibuja_MODO_MOVER_SPEAKER()

        Else
            ' Modes not listed above reach this branch. HD simulation runs whether or not
            ' auto_paint is set, while plain SPL painting on audiences needs auto_paint. With
            ' auto_paint off and HD off, nothing is painted.
            If auto_paint = True Then
                If modo_hd Then
                    genera_y_pinta_simulacion_hd()
                Else
                    pinta_spl_en_audiencias()
                End If
            ElseIf auto_paint = False Then
                If modo_hd Then
                    genera_y_pinta_simulacion_hd()
                End If

            End If

        End If

        ' dibujaDibujo and the coverage overlay come after the mode-specific drawing.
        dibujaDibujo()


        If modo_de_trabajo = MODO_COVERAGE_THE_MOVIE Then
            dibuja_MODO_COVERAGE_THE_MOVIE()


        End If

        If modoEvaluacion Then
            Dim txt As String
            Dim opByMillSecs As Double
            ' A zero time is guarded so the rate stays 0 instead of dividing by zero. For example,
            ' 50000 operations in 20 ms gives 2500 op/ms.
            If timeOfCalculus = 0.0 Then
                opByMillSecs = 0.0
            Else
                opByMillSecs = Math.Round((pointCounter / timeOfCalculus))
            End If
            txt = pointCounter & " operations in " & timeOfCalculus & " ms. => " & opByMillSecs & " (op/ms)"
            dibujaTextoEnCoordenadas2d(txt, 50, 50, 8)
        End If


        If probeOnMics Then
            dibujaProbesMicrofonos()
        End If

        If probeOnAudiences Then
            dibujaProbesAudiencias()
        End If


        If mostrarFrecuencia Then
            dibujaFrecuencia()
        End If


        ' Every text queued during this frame is drawn here, then the count is reset to 0 so the
        ' next frame starts with an empty queue.
        If datosParaTextoEnLote.numeroDeTextos > 0 Then
            'en el caso de datosParaTextoEnLote.numeroDeTextos=0 
            ' no va mas nada
            dibujaTextoEnCoordenadas2d_EN_LOTE(10)
            datosParaTextoEnLote.numeroDeTextos = 0
        End If

        If thisIsBeta And mostrarConsola Then

        End If


    End Sub

    ''' <summary>
    ''' Paints a full-screen gradient background: sky above the projected horizon and ground below
    ''' it, both drawn in screen space.
    ''' </summary>
    Public Sub dibuja_cielo()
        Dim px As Single
        Dim pz As Single
        Dim puntoPantalla As OpenTK.Vector2
        Dim esquinaSuperior, esquinaInferior, direccion As OpenTK.Vector3d
        Dim PY As Single


        ' Unprojects the top-left and bottom-right pixels at the far depth. The line between them
        ' crosses the GL y = 0 plane at a point on the horizon.
        puntoPantalla = New OpenTK.Vector2(0, 0)
        esquinaSuperior = Util.ScreenToWorld(puntoPantalla, 1)
        puntoPantalla = New OpenTK.Vector2(Width, Height)
        esquinaInferior = Util.ScreenToWorld(puntoPantalla, 1)
        ' This uses the same y = 0 intersection formula as getPuntoEnPisoFromPuntoEnPantalla, but
        ' along the screen diagonal instead of a pick ray.
        direccion = esquinaInferior - esquinaSuperior
        px = CSng(esquinaSuperior.X - esquinaSuperior.Y * direccion.X / direccion.Y)
        pz = CSng(esquinaSuperior.Z - esquinaSuperior.Y * direccion.Z / direccion.Y)
        Dim puntoHorizonte As New OpenTK.Vector3(px, 0, pz)
        puntoPantalla = Util.WorldToScreen(puntoHorizonte)
        ' Converts the projected horizon y into a top-down pixel row to match the flipped ortho
        ' projection set below. PY is the boundary between the sky and ground quads.
        PY = Height - puntoPantalla.Y

        ' Both matrices are saved and reset so the quads can be given directly in pixels. The pops
        ' below restore the 3D camera for the rest of the frame.
        GL.MatrixMode(MatrixMode.Modelview)
        GL.PushMatrix()
        GL.LoadIdentity()
        GL.MatrixMode(MatrixMode.Projection)
        GL.PushMatrix()
        GL.LoadIdentity()
        ' With top = 0 and bottom = Height, pixel y grows downward, which is why PY was taken from
        ' Height.
        GL.Ortho(0, Width, Height, 0, 0, 1)
        ' Depth writes are turned off so the background does not hide anything drawn after it.
        GL.DepthMask(False)
        ' The sky quad goes from the top edge to the horizon row, blending from cieloSuperior to
        ' cieloInferior.
        GL.Begin(PrimitiveType.Quads)
        GL.Color4(Me.coloresUI.cieloSuperior)
        GL.Vertex2(0.0, 0.0)
        GL.Vertex2(CDbl(Width), 0.0)
        GL.Color4(Me.coloresUI.cieloInferior)
        GL.Vertex2(CSng(Width), PY)
        GL.Vertex2(0.0F, PY)
        GL.End()
        ' The ground quad goes from the horizon row to the bottom edge, blending from
        ' sueloSuperior to sueloInferior.
        GL.Begin(PrimitiveType.Quads)
        GL.Color4(Me.coloresUI.sueloSuperior)
        GL.Vertex2(0.0, CDbl(PY))
        GL.Vertex2(CSng(Width), PY)
        GL.Color4(Me.coloresUI.sueloInferior)
        GL.Vertex2(Width, Height)
        GL.Vertex2(0, Height)
        GL.End()
        GL.DepthMask(True)
        ' The projection matrix is popped first because it is the current mode. Then the modelview
        ' is selected and popped, which leaves modelview as the active mode.
        GL.PopMatrix()
        GL.MatrixMode(MatrixMode.Modelview)
        GL.PopMatrix()
    End Sub
#End Region

End Class
