' Draws speakers, labels and a color scale on an OpenTK GL control, converts points between the
' project's axes, OpenGL's axes and control pixels, and routes mouse input by the current work
' mode. OnLoad sets Cargado; OnPaint and OnResize do nothing with GL until then, and the first
' paint runs Init and SetupView once before each frame clears, sets the camera and calls display.
' Mouse-down handlers store a press point or starting state for the active mode. Drag handlers
' compare later positions with that state to move the camera, move or rotate a speaker, reshape an
' audience surface or update a rubber-band selection. Hover handlers pick the nearest on-screen
' speaker, surface or point and repaint.
Imports OpenTK.Graphics.OpenGL
Imports OpenTK
Imports QuickFont
Imports System
Imports System.Windows
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Math


Partial Public Class SoundField_Open_Gl
    Inherits GLControl

    ''' <summary>
    ''' Speakers are indexed 1 To numeroDeSpeakers; a speaker is drawn only when its estado is set
    ''' and its layer is on. Faces are filled in the selecting or normal color, and face outlines
    ''' are added only for speakers near the camera.
    ''' </summary>
    Private Sub dibujaSpeakers()
        Dim i, j, k As Integer
        Dim escala As Double
        Dim dest As New punto3d
        Dim up As New punto3d
        Dim source As New punto3d
        Dim linea As Linea

        linea = New Linea
        escala = 100

        For i = 1 To project.numeroDeSpeakers


            If project.speaker(i).estado And project.layer(project.speaker(i).getLayer).isOn Then 'Se Grafica si es que la layer del speaker esta  habilitada

                ' Runs before both the face pass and the outline pass, so both read the speaker's
                ' shape after this update.
                project.speaker(i).actualizar_wireframe()
                If project.speaker(i).isSelected Then
                    dibujaUnSpeakerCARAS(i, colorDeFacesSpeaker_SELECCIONANDO)
                Else
                    dibujaUnSpeakerCARAS(i, colorDeFacesSpeaker_NORMAL)
                End If


                'DIBUJA LA CAJA
                If Calculador.distancia_3d(project.speaker(i).forma.getUbicacion, camara.getUbicacion) < 30 Then
                    ' Reached only when the speaker's location is less than 30 units from the
                    ' camera, so distant speakers show filled faces without outlines.
                    GL.Color3(colorNormalDeLineasSpeaker)
                    GL.LineWidth(2)
                    For j = 1 To project.speaker(i).forma.numero_de_caras
                        GL.Begin(PrimitiveType.LineLoop)
                        For k = 1 To project.speaker(i).forma.cara(j).numero_de_vertices
                            ' Every vertex goes through the axis conversion, since face points are
                            ' stored in the project's axes, not OpenGL's.
                            dest = punto3d_a_orientacion_open_gl(project.speaker(i).forma.cara(j).p(k))
                            GL.Vertex3(dest.x, dest.y, dest.z)
                        Next
                        dest = punto3d_a_orientacion_open_gl(project.speaker(i).forma.cara(j).p(1))
                        GL.Vertex3(dest.x, dest.y, dest.z)
                        GL.End()
                    Next
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Prints two labels with a font loaded from Fonts/arial.ttf on every call and disposed at the
    ''' end: one at the screen projection of world point (-50, 0, -50), and one showing that
    ''' projection's pixel coordinates.
    ''' </summary>
    Public Sub DrawText()
        ' Clears QFont's cached viewport so its text projection uses the control's current size.
        QFont.InvalidateViewport()

        Dim myFont As New QFont("Fonts/arial.ttf", 10)
        Dim scrCoords As Vector2
        Dim worldPos As New Vector3(-50, 0, -50)
        scrCoords = Util.WorldToScreen(worldPos)
        ' WorldToScreen's Y is measured from the opposite edge, so it is flipped against Height;
        ' with Height 600, a Y of 100 becomes 500.
        scrCoords.Y = Height - scrCoords.Y
        ' The push here and the pop below restore the current matrix after the translations used
        ' to place both labels.
        GL.PushMatrix() 'No textured letters

        myFont.Options.Colour = System.Drawing.Color.Black

        QFont.Begin()
        GL.Translate(scrCoords.X, scrCoords.Y, 0)
        myFont.Print("(-50,hooola 0, -50)")
        QFont.End()

        QFont.Begin()
        GL.Translate(10, 10, 0)
        myFont.Print("Conversion (" + scrCoords.X.ToString + " , " + scrCoords.Y.ToString + ")")
        QFont.End()
        myFont.Dispose()

        GL.PopMatrix()
        ' Texturing is turned off after printing so later untextured geometry does not inherit the
        ' glyph texture state.
        GL.Disable(EnableCap.Texture2D)
    End Sub


    ''' <summary>
    ''' Maps project axes to OpenGL axes: x is unchanged, project z becomes GL y (up), and GL z is
    ''' minus project y. For example, (1, 2, 3) becomes (1, 3, -2).
    ''' </summary>
    Public Function punto3d_a_orientacion_open_gl(ByVal p_ As punto3d)
        Dim dest As New punto3d

        dest.x = p_.x
        dest.y = p_.z
        dest.z = -p_.y

        Return dest
    End Function

    Public Function punto3dEquivalenteAPartirDePantalla(ByVal p As Point)
        Dim scrCoords As Vector2
        Dim myVector As Vector3d

        scrCoords = New Vector2(0, 0)

        myVector = Util.ScreenToWorld(scrCoords, 1)

    End Function

    ''' <summary>
    ''' Returns the pixel position of a project point, or (-500, -500) when the camera reports the
    ''' point is not in front, so callers get an off-screen point for points behind the view.
    ''' </summary>
    Public Function puntoEquivalente2dEnPantalla(ByVal p_ As punto3d)
        Dim scrCoords As Vector2
        Dim punto_gl As punto3d
        Dim p2d As Point
        If camara.isPuntoDelante(p_) = False Then
            Dim p_falso As New Point(-500, -500)
            Return p_falso
        End If

        p2d = New Point
        punto_gl = New punto3d
        ' The point is converted to OpenGL axes before projection because WorldToScreen works in
        ' GL world space.
        punto_gl = punto3d_a_orientacion_open_gl(p_)
        Dim worldPos As New Vector3(punto_gl.x, punto_gl.y, punto_gl.z)
        scrCoords = Util.WorldToScreen(worldPos)
        scrCoords.Y = Height - scrCoords.Y
        GL.PushMatrix()

        GL.Translate(scrCoords.X, scrCoords.Y, 0)

        ' The Single coordinates are converted to Integer on assignment, rounding to the nearest
        ' pixel.
        p2d.X = scrCoords.X
        p2d.Y = scrCoords.Y

        GL.PopMatrix()

        Return p2d
    End Function

    ''' <summary>
    ''' Prints text at a project point's screen position in a given size and RGB color. A
    ''' System.Drawing.Font and a QFont are built on every call and both are disposed before
    ''' returning.
    ''' </summary>
    Public Sub dibujaTextoEn_DEPRECATED(ByVal texto As String, ByVal p_ As punto3d, ByVal tamaño As Single, ByVal r As Integer, ByVal g As Integer, ByVal b As Integer)


        Dim color_del_texto As System.Drawing.Color


        Dim myfont_ As New System.Drawing.Font("arial", tamaño)
        Dim myFont As New QFont(myfont_)
        Dim scrCoords As Vector2
        Dim p_aux As New punto3d
        p_aux = punto3d_a_orientacion_open_gl(p_)
        Dim worldPos As New Vector3(p_aux.x, p_aux.y, p_aux.z)
        scrCoords = Util.WorldToScreen(worldPos)
        scrCoords.Y = Height - scrCoords.Y
        GL.PushMatrix() 'No textured letters

        ' FromArgb requires r, g and b in 0 to 255 and throws ArgumentException outside that
        ' range.
        color_del_texto = Drawing.Color.FromArgb(r, g, b)

        myFont.Options.Colour = color_del_texto

        QFont.Begin()
        GL.Translate(scrCoords.X, scrCoords.Y, 0)
        myFont.Print(texto)
        QFont.End()
        ' The QFont is disposed before the Drawing.Font it was created from.
        myFont.Dispose()
        myfont_.Dispose()

        GL.PopMatrix()
        GL.Disable(EnableCap.Texture2D)
    End Sub


    ''' <summary>
    ''' Draws a color bar 20 pixels wide along the left edge, with one horizontal line per pixel row
    ''' and each row colored by its index from get_color_from_indice_de_color.
    ''' </summary>
    Private Sub dibuja_escala_de_colores()
        ' Both the modelview and projection matrices are saved and reset so the bar is drawn in
        ' pure pixel space, regardless of the camera.
        GL.MatrixMode(MatrixMode.Modelview)
        GL.PushMatrix() 'No textured letters
        GL.LoadIdentity()
        GL.MatrixMode(MatrixMode.Projection)
        GL.PushMatrix() 'No textured letters
        GL.LoadIdentity()

        ' One unit equals one pixel and y = 0 is the top row, so Height - i puts index 0 at the
        ' bottom. With Height 400, i = 0 is drawn at y 400 and i = 400 at y 0.
        GL.Ortho(0, Width, Height, 0, 0, 1)
        ' Depth writes are off while the bar is drawn and turned back on afterwards, so the bar
        ' does not block scene geometry drawn after it.
        GL.DepthMask(False)
        Dim i As Integer

        GL.LineWidth(1)
        GL.Begin(PrimitiveType.Lines)
        For i = 0 To Height

            GL.Color3(get_color_from_indice_de_color(i))
            GL.Vertex3(0, Height - i, 0)
            GL.Vertex3(20, Height - i, 0)
        Next
        GL.End()


        GL.DepthMask(True)
        ' Pops run in reverse order of the pushes: first projection (still the current mode), then
        ' modelview.
        GL.PopMatrix()
        GL.MatrixMode(MatrixMode.Modelview)

        GL.PopMatrix() 'No textured letters
    End Sub

    ''' <summary>
    ''' Prints text at pixel offset (x, y) from the current matrix in a given size and RGB color.
    ''' The color must be in 0 to 255 for each channel.
    ''' </summary>
    Public Sub dibujaTextoEnCoordenadas2d_viejo(ByVal texto As String, ByVal x As Integer, ByVal y As Integer, ByVal tamaño As Single, ByVal r As Integer, ByVal g As Integer, ByVal b As Integer)
        Dim color_del_texto As System.Drawing.Color

        Dim myfont_ As New System.Drawing.Font("arial", tamaño)
        Dim myFont As New QFont(myfont_)



        GL.PushMatrix() 'No textured letters

        color_del_texto = Drawing.Color.FromArgb(r, g, b)



        myFont.Options.Colour = color_del_texto

        QFont.Begin()
        GL.Translate(x, y, 0)
        myFont.Print(texto)

        ' Texturing is disabled and the matrix popped while still inside the QFont Begin/End pair.
        GL.Disable(EnableCap.Texture2D)
        GL.PopMatrix()
        QFont.End()
        myFont.Dispose()
        myfont_.Dispose()

        ' When texturaCargadaLocalmente is set, the project's texture file is loaded again after
        ' text drawing.
        If texturaCargadaLocalmente Then
            cargar_textura_de_file(project.textura.texturePath)
        End If

    End Sub

    ''' <summary>
    ''' Setting Cargado here is what lets OnPaint and OnResize start making GL calls.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Cargado = True

    End Sub

    Private Sub on_paint()


    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)

        If Not Cargado Then Return 'esto tiene q estar aca para que no se rompa el editor de diseño

        ' UnaVez keeps Init and SetupView to the first paint after load, when the control's GL
        ' context exists.
        If Not UnaVez Then
            Init()
            SetupView()
            UnaVez = True
        End If

        ' The context is made current before any GL call, so the clears and drawing target this
        ' control.
        MakeCurrent()
        GL.Clear(ClearBufferMask.ColorBufferBit)
        GL.Clear(ClearBufferMask.DepthBufferBit)

        SetupCamera()

        ' Invalidated on every frame so QFont text uses the viewport SetupView established.
        QFont.InvalidateViewport()

        display()

        ' SwapBuffers si glcontrol esta configurado para ser double bufferable
        VSync = True
        SwapBuffers()

    End Sub

    Private Sub mouse_enter()

    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
    End Sub

    Private Sub resize()


    End Sub

    ''' <summary>
    ''' After load, a resize makes the context current, rebuilds the view for the new size and
    ''' resets QFont's viewport so text placement follows the new dimensions.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        If Not Cargado Then Return 'esto tiene q estar aca para que no se rompa el editor de diseño
        MakeCurrent()
        SetupView()
        QFont.InvalidateViewport()
    End Sub

    Private Sub mouse_Down_MODO_NORMAL(ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub
    ''' <summary>
    ''' The press point is stored for every mode because the camera drag measures movement from it.
    ''' Modes without a branch below only record this point.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        MouseDown_punto2dEnPantalla.X = e.X
        MouseDown_punto2dEnPantalla.Y = e.Y

        If modo_de_trabajo = MODO_NORMAL Then
            mouse_Down_MODO_NORMAL(e)
        ElseIf modo_de_trabajo = MODO_RECTANGULO_SELECCIONADOR Then
            mouse_Down_MODO_RECTANGULO_SELECCIONADOR(e)
        ElseIf modo_de_trabajo = MODO_AUDIENCIA_MOUSE Then
            mouse_Down_MODO_AUDIENCIA_MOUSE(e)
        ElseIf modo_de_trabajo = MODO_ROTAR_SPEAKER_CON_MOUSE Then
            mouse_Down_MODO_ROTAR_SPEAKER_CON_MOUSE(e)
        ElseIf modo_de_trabajo = MODO_MOVER_SPEAKER Then
            mouse_Down_MODO_MOVER_SPEAKER(e)
        End If

    End Sub

    ''' <summary>
    ''' Saves the floor point under the mouse and the speaker's x and y at press time, so the drag
    ''' can move the speaker by the mouse's floor displacement.
    ''' </summary>
    Private Sub mouse_Down_MODO_MOVER_SPEAKER(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim p As New punto3d

        p = getPuntoEnPisoFromPuntoEnPantalla(mouseX, MouseY)

        datosModoMoverSpeaker.ubicacionMouseDown.x = p.x
        datosModoMoverSpeaker.ubicacionMouseDown.y = p.y
        datosModoMoverSpeaker.ubicacionMouseDown.z = p.z

        ' Only x and y are saved; the drag sets only x and y, so the speaker's height is
        ' unchanged.
        datosModoMoverSpeaker.ubicacionSpeaker.x = project.speaker(datosModoMoverSpeaker.n).forma.ubicacion.x
        datosModoMoverSpeaker.ubicacionSpeaker.y = project.speaker(datosModoMoverSpeaker.n).forma.ubicacion.y
    End Sub

    ''' <summary>
    ''' The stored press point is the reference the audience drag measures its 5-pixel steps from.
    ''' </summary>
    Private Sub mouse_Down_MODO_AUDIENCIA_MOUSE(ByVal e As System.Windows.Forms.MouseEventArgs)
        datosMouse.guardaMouseDown(e.X, e.Y)

    End Sub
    ''' <summary>
    ''' The stored press point is the reference the speaker-rotation drag measures its 5-pixel steps
    ''' from.
    ''' </summary>
    Private Sub mouse_Down_MODO_ROTAR_SPEAKER_CON_MOUSE(ByVal e As System.Windows.Forms.MouseEventArgs)
        datosModoRotarSpeaker.guardaMouseDown(e.X, e.Y)
    End Sub
    Private Sub mouse_Down_MODO_RECTANGULO_SELECCIONADOR(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Called before the first corner is stored; the drag handler then tests speakers against
        ' punto2dSpeaker.
        marcaUbicaciones2dDeSpeakers()
        datosModoRectanguloSeleccionador.p1.X = e.X
        datosModoRectanguloSeleccionador.p1.Y = e.Y
        datosModoRectanguloSeleccionador.p1YaEstaElegido = True

    End Sub

    ''' <summary>
    ''' Selects each visible speaker whose screen point lies within the rectangle spanned by p1 and
    ''' p2, including its edges and whichever way it was dragged; pedido tracks X and memorisado
    ''' tracks Y. With p1 = (100, 50) and p2 = (20, 200), a speaker at (60, 120) is selected and one
    ''' at (10, 120) is not.
    ''' </summary>
    Private Sub mouse_arrastrando_MODO_RECTANGULO_SELECCIONADOR(ByVal e As MouseEventArgs)
        Dim pedido, memorisado As Boolean
        Dim layer As Layer_
        datosModoRectanguloSeleccionador.p2.X = e.X
        datosModoRectanguloSeleccionador.p2.Y = e.Y

        Dim p1, p2 As New Point
        p1.X = datosModoRectanguloSeleccionador.p1.X
        p1.Y = datosModoRectanguloSeleccionador.p1.Y
        p2.X = datosModoRectanguloSeleccionador.p2.X
        p2.Y = datosModoRectanguloSeleccionador.p2.Y

        Dim up2d As New Point

        Dim seleccionado As Boolean = False
        For i As Integer = 1 To project.numeroDeSpeakers
            layer = project.layer(project.speaker(i).getLayer)
            ' Speakers that are off or on a hidden layer are skipped and keep their previous
            ' selection state.
            If project.speaker(i).isOn And layer.isOn Then
                seleccionado = False
                pedido = True
                memorisado = True
                up2d.X = punto2dSpeaker(i).X
                up2d.Y = punto2dSpeaker(i).Y

                If up2d.X < p1.X And up2d.X < p2.X Then pedido = False
                If up2d.X > p1.X And up2d.X > p2.X Then pedido = False
                If up2d.Y < p1.Y And up2d.Y < p2.Y Then memorisado = False
                If up2d.Y > p1.Y And up2d.Y > p2.Y Then memorisado = False

                If pedido And memorisado Then
                    seleccionado = True
                End If
                project.speaker(i).setSelected(seleccionado)
            End If
        Next
        ' Control backgrounds are updated after the loop, once every selection flag is final, and
        ' Invalidate schedules a repaint.
        actualizaColorDeFondoEnControlesSpeakers()

        Invalidate()


    End Sub


    ''' <summary>
    ''' New location = location at press + (floor point now - floor point at press). A speaker at
    ''' (2, 3) pressed at floor (5, 5) and dragged to (6, 4) ends at (3, 2).
    ''' </summary>
    Private Sub mouse_arrastrando_MODO_MOVER_SPEAKER(ByVal e As MouseEventArgs)
        Dim p As New punto3d
        Dim mouseX_, MouseY_ As Integer

        mouseX_ = e.X
        MouseY_ = e.Y

        p = getPuntoEnPisoFromPuntoEnPantalla(mouseX_, MouseY_)
        project.speaker(datosModoMoverSpeaker.n).forma.ubicacion.x = datosModoMoverSpeaker.ubicacionSpeaker.x + p.x - datosModoMoverSpeaker.ubicacionMouseDown.x
        project.speaker(datosModoMoverSpeaker.n).forma.ubicacion.y = datosModoMoverSpeaker.ubicacionSpeaker.y + p.y - datosModoMoverSpeaker.ubicacionMouseDown.y

        ' The shape's points are rebuilt after the location changes so the next repaint draws the
        ' moved speaker.
        project.speaker(datosModoMoverSpeaker.n).forma.actualizar_puntos()


        Invalidate()
    End Sub

    ''' <summary>
    ''' Reshapes the chosen audience surface in steps. An axis counts only after the mouse moves
    ''' more than 5 pixels from the reference, giving a step of +1 or -1, and that axis's reference
    ''' then moves to the current position. With pDown.X at 100 and e.X at 107, vx is 1 and pDown.X
    ''' becomes 107.
    ''' </summary>
    Private Sub mouse_arrastrando_MODO_AUDIENCIA_MOUSE(ByVal e As MouseEventArgs)

        ' No reshaping happens while an audience is still being chosen.
        If datosModoAudienciaMouse.seleccionandoAudiencia Then
            Return
        End If
        Dim dx, dy As Integer
        dx = e.X - datosMouse.pDown.X
        dy = e.Y - datosMouse.pDown.Y

        Dim n As Integer
        Dim s As Superficie_de_audiencia
        Dim limite As Integer = 5

        n = datosModoAudienciaMouse.numeroDeAudiencia
        s = project.plano(n)
        Dim vx, vy As Double
        vx = 0
        vy = 0

        If dx > limite Then
            vx = 1
            datosMouse.pDown.X = e.X
        ElseIf dx < -limite Then
            vx = -1
            datosMouse.pDown.X = e.X
        End If

        If dy > limite Then
            vy = 1
            datosMouse.pDown.Y = e.Y
        ElseIf dy < -limite Then
            vy = -1
            datosMouse.pDown.Y = e.Y
        End If

        ' Only the first flag that is set applies. Rotation and both widths follow horizontal
        ' motion; inclination, H and L follow vertical motion, and moving down lowers them. Steps
        ' are 1, 1, 0.1 and 0.5 multiplied by unidad_de_medida.
        If datosModoAudienciaMouse.modificandoRotacion Then

            s.setRotacion((s.getRotacion + 1 * vx))
        ElseIf datosModoAudienciaMouse.modificandoInclinacion Then
            s.setAlfa(s.getAlfa - 1 * vy)
        ElseIf datosModoAudienciaMouse.modificandoH Then

            s.setH((s.getH - 0.1 * unidad_de_medida * vy))
        ElseIf datosModoAudienciaMouse.modificandoL Then
            s.setL(s.L - 0.5 * unidad_de_medida * vy)
        ElseIf datosModoAudienciaMouse.modificandoW1 Then

            s.setAncho1((s.ancho1 + 0.5 * unidad_de_medida * vx))
        ElseIf datosModoAudienciaMouse.modificandoW2 Then

            s.setAncho2((s.ancho2 + 0.5 * unidad_de_medida * vx))
        End If


        ' Points are rebuilt after the change, and Refresh repaints at once rather than waiting
        ' for the message queue.
        s.actualizar_puntos()


        Refresh()
    End Sub

    ''' <summary>
    ''' Rotates a speaker one unit per step. When inclinando is set, vertical motion drives rotation
    ''' y (down increases it); otherwise horizontal motion drives rotation z (right increases it).
    ''' The reference moves only when a step fires, so small moves add up until they pass 5 pixels.
    ''' </summary>
    Private Sub mouse_arrastrando_MODO_ROTAR_SPEAKER_CON_MOUSE(ByVal e As MouseEventArgs)
        Dim dx, dy As Integer
        Dim inclinando As Boolean = False
        dx = e.X - datosModoRotarSpeaker.pDown.X
        dy = e.Y - datosModoRotarSpeaker.pDown.Y
        If datosModoRotarSpeaker.inclinando Then
            inclinando = True
        End If

        Dim n As Integer 'numero de speaker
        Dim limite As Integer = 5

        n = datosModoRotarSpeaker.numeroDeSpeaker

        If inclinando Then
            If dy > limite Then 'si el mouse se ha movido hacia abajo
                datosModoRotarSpeaker.pDown.Y = e.Y
                project.speaker(n).forma.setRotacion_y(project.speaker(n).forma.getRotacion_y + 1)
                project.speaker(n).forma.actualizar_puntos()
                Refresh()

            ElseIf dy < -limite Then 'si el mouse se ha movido hacia arriba
                datosModoRotarSpeaker.pDown.Y = e.Y
                project.speaker(n).forma.setRotacion_y(project.speaker(n).forma.getRotacion_y - 1)
                project.speaker(n).forma.actualizar_puntos()
                Refresh()
            End If

        Else
            If dx > limite Then 'si el mouse se ha movido hacia la derecha
                datosModoRotarSpeaker.pDown.X = e.X
                project.speaker(n).forma.setRotacion_z(project.speaker(n).forma.getRotacion_z + 1)
                project.speaker(n).forma.actualizar_puntos()
                Refresh()

            ElseIf dx < -limite Then 'si el mouse se ha movido hacia la izquierda
                datosModoRotarSpeaker.pDown.X = e.X
                project.speaker(n).forma.setRotacion_z(project.speaker(n).forma.getRotacion_z - 1)
                project.speaker(n).forma.actualizar_puntos()
                Refresh()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Moves the camera by the change since the last reference, scaled by 0.333. Any move of at
    ''' least 1 pixel is applied and the reference moves to the current point, so each event applies
    ''' only new motion. A 6-pixel move right gives 1.998.
    ''' </summary>
    Private Sub mouse_arrastrando_MODO_NORMAL(ByVal e As MouseEventArgs)

        Dim nsteps As Integer

        Dim escala_general As Double
        Dim umbral_distancia As Integer

        Dim p_ As New punto3d
        nsteps = 1

        distancia_punto_apretado.X = e.X - MouseDown_punto2dEnPantalla.X
        distancia_punto_apretado.Y = e.Y - MouseDown_punto2dEnPantalla.Y

        escala_general = 0.333

        umbral_distancia = 1

        If Math.Abs(distancia_punto_apretado.X) >= umbral_distancia Then
            ' Shift held, or a camera mode other than 0, switches from rotating to panning.
            If camara.getModo = 0 And My.Computer.Keyboard.ShiftKeyDown = False Then 'es un photoshoot, giro la camara alrededor de un punto
                camara.rotar_camara_horizontalmente(escala_general * distancia_punto_apretado.X)
            Else
                camara.arrastrar_camara_horizontalmente(escala_general * distancia_punto_apretado.X)
            End If
            MouseDown_punto2dEnPantalla.X = e.X
        End If
        If Math.Abs(distancia_punto_apretado.Y) >= umbral_distancia Then
            If camara.getModo = 0 And My.Computer.Keyboard.ShiftKeyDown = False Then 'es un photoshoot, giro la camara alrededor de un punto

                camara.rotar_camara_verticalmente(escala_general * distancia_punto_apretado.Y)
            Else
                camara.arrastrar_camara_verticalmente(escala_general * distancia_punto_apretado.Y)
            End If
            MouseDown_punto2dEnPantalla.Y = e.Y
        End If

        Invalidate()
    End Sub

    ''' <summary>
    ''' Drag dispatcher. Speaker selection, sphere, shadows and position-adjust modes reuse the
    ''' camera drag; audience and measuring modes ignore drags.
    ''' </summary>
    Private Sub mouse_arrastrando(ByVal e As MouseEventArgs)


        If modo_de_trabajo = MODO_NORMAL Then
            mouse_arrastrando_MODO_NORMAL(e)
        ElseIf modo_de_trabajo = MODO_AUDIENCIA Then

        ElseIf modo_de_trabajo = MODO_SELECCIONA_SPEAKER Then
            mouse_arrastrando_MODO_NORMAL(e)
        ElseIf modo_de_trabajo = MODO_AUDIENCIA_MOUSE Then
            mouse_arrastrando_MODO_AUDIENCIA_MOUSE(e)
        ElseIf modo_de_trabajo = MODO_ROTAR_SPEAKER_CON_MOUSE Then
            mouse_arrastrando_MODO_ROTAR_SPEAKER_CON_MOUSE(e)
        ElseIf modo_de_trabajo = MODO_MIDIENDO Then

        ElseIf modo_de_trabajo = MODO_ESFERA Then
            mouse_arrastrando_MODO_NORMAL(e)
        ElseIf modo_de_trabajo = MODO_SOMBRAS Then
            mouse_arrastrando_MODO_NORMAL(e)

        ElseIf modo_de_trabajo = MODO_AJUSTE_POSICION_SPEAKER Then
            mouse_arrastrando_MODO_NORMAL(e)

        ElseIf modo_de_trabajo = MODO_RECTANGULO_SELECCIONADOR Then
            mouse_arrastrando_MODO_RECTANGULO_SELECCIONADOR(e)
        ElseIf modo_de_trabajo = MODO_MOVER_SPEAKER Then
            mouse_arrastrando_MODO_MOVER_SPEAKER(e)
        End If

    End Sub

    ''' <summary>
    ''' Tracks the visible speaker nearest the cursor by squared pixel distance, under a ceiling of
    ''' 1,000,000 (1000 pixels). Ties keep the lower index, and if no speaker qualifies the previous
    ''' value stays.
    ''' </summary>
    Private Sub mouse_moviendo_sin_clic_MODO_SELECCIONA_SPEAKER(ByVal e As MouseEventArgs)
        Dim minima_distancia As Double
        Dim distancia As Double

        minima_distancia = 1000000
        For i As Integer = 1 To project.numeroDeSpeakers
            If project.speaker(i).isOn And project.layer(project.speaker(i).getLayer).isOn Then
                distancia = (punto2dSpeaker(i).X - e.X) * (punto2dSpeaker(i).X - e.X) + (punto2dSpeaker(i).Y - e.Y) * (punto2dSpeaker(i).Y - e.Y)
                If distancia < minima_distancia Then
                    minima_distancia = distancia
                    nDeSpeakerMasCercanoSeleccionando = i
                End If
            End If
        Next

        Refresh()
    End Sub

    ''' <summary>
    ''' Stores the cursor position in the mouseX and MouseY fields and repaints.
    ''' </summary>
    Private Sub mouse_moviendo_sin_clic_MODO_AUDIENCIA_EN_PISO(ByVal e As MouseEventArgs)
        mouseX = e.X
        MouseY = e.Y
        Refresh()
    End Sub

    ''' <summary>
    ''' Refreshes the autorizado flags first, then picks the nearest authorized surface by squared
    ''' distance to its ubicacion2d. numeroCandidato is 0 when none qualifies.
    ''' </summary>
    Private Sub mouse_moviendo_sin_clic_MODO_AUDIENCIA_MOUSE(ByVal e As MouseEventArgs)

        Dim minima_distancia As Double
        Dim distancia As Double
        Dim numeroCandidato As Integer

        minima_distancia = 10000000
        numeroCandidato = 0
        Dim p_pantalla_audiencia As Point

        project.autorizacionDeSuperficies()
        For i As Integer = 1 To project.numeroDePlanos
            If project.plano(i).autorizado Then
                p_pantalla_audiencia = project.plano(i).ubicacion2d
                distancia = (e.X - p_pantalla_audiencia.X) * (e.X - p_pantalla_audiencia.X) + (e.Y - p_pantalla_audiencia.Y) * (e.Y - p_pantalla_audiencia.Y)
                If distancia < minima_distancia Then
                    numeroCandidato = i
                    minima_distancia = distancia
                End If
            End If
        Next
        datosModoAudienciaMouse.numeroCandidato = numeroCandidato

        Refresh()

    End Sub

    ''' <summary>
    ''' Candidates are the two endpoints of each drawing line (indices 1 To 2 × line count) that lie
    ''' strictly inside 0 to 1000 on both axes, compared by straight-line distance under 10000. If
    ''' none qualifies, the index stays 0 and p3d(0) is taken.
    ''' </summary>
    Private Sub mouse_moviendo_sin_clic_MODO_AUDIENCIA(ByVal e As MouseEventArgs)
        Dim minima_distancia As Double
        Dim distancia As Double
        Dim numPuntoClickeado As Integer

        minima_distancia = 10000
        For i As Integer = 1 To project.dibujo.numero_de_lineas * 2
            If p2d(i).X > 0 And p2d(i).X < 1000 And p2d(i).Y > 0 And p2d(i).Y < 1000 Then
                distancia = Sqrt((p2d(i).X - e.X) * (p2d(i).X - e.X) + (p2d(i).Y - e.Y) * (p2d(i).Y - e.Y))

                If distancia < minima_distancia Then
                    minima_distancia = distancia
                    numPuntoClickeado = i
                End If
            End If

        Next
        punto_seleccionado = p3d(numPuntoClickeado)

        ' An empty drawing resets the selection to a new punto3d.
        If project.dibujo.numero_de_lineas = 0 Then
            punto_seleccionado = New punto3d
        End If

        Refresh()
    End Sub

    ''' <summary>
    ''' Same nearest-point search over datosModoPuntoEnWireframe's points within a 10000-pixel box;
    ''' the result also becomes pCandidato.
    ''' </summary>
    Private Sub mouse_moviendo_sin_clic_MODO_SELECCIONA_PUNTO_EN_LINEA(ByVal e As MouseEventArgs)
        Dim minima_distancia As Double
        Dim distancia As Double
        Dim numPuntoClickeado As Integer
        minima_distancia = 10000
        For i As Integer = 1 To datosModoPuntoEnWireframe.numeroDePuntos
            If p2d(i).X > 0 And p2d(i).X < 10000 And p2d(i).Y > 0 And p2d(i).Y < 10000 Then
                distancia = Sqrt((p2d(i).X - e.X) * (p2d(i).X - e.X) + (p2d(i).Y - e.Y) * (p2d(i).Y - e.Y))

                If distancia < minima_distancia Then
                    minima_distancia = distancia
                    numPuntoClickeado = i
                End If
            End If

        Next
        punto_seleccionado = p3d(numPuntoClickeado)
        If datosModoPuntoEnWireframe.numeroDePuntos = 0 Then
            punto_seleccionado = New punto3d
        End If

        datosModoPuntoEnWireframe.pCandidato = punto_seleccionado
        Refresh()
    End Sub

    ''' <summary>
    ''' Same search and pCandidato update as the line-point mode, over the same point count and
    ''' bounds.
    ''' </summary>
    Private Sub mouse_moviendo_sin_clic_MODO_SELECCIONA_PUNTO_EN_WIREFRAME(ByVal e As MouseEventArgs)
        Dim minima_distancia As Double
        Dim distancia As Double
        Dim numPuntoClickeado As Integer
        minima_distancia = 10000
        For i As Integer = 1 To datosModoPuntoEnWireframe.numeroDePuntos
            If p2d(i).X > 0 And p2d(i).X < 10000 And p2d(i).Y > 0 And p2d(i).Y < 10000 Then
                distancia = Sqrt((p2d(i).X - e.X) * (p2d(i).X - e.X) + (p2d(i).Y - e.Y) * (p2d(i).Y - e.Y))

                If distancia < minima_distancia Then
                    minima_distancia = distancia
                    numPuntoClickeado = i
                End If
            End If

        Next
        punto_seleccionado = p3d(numPuntoClickeado)
        If datosModoPuntoEnWireframe.numeroDePuntos = 0 Then
            punto_seleccionado = New punto3d
        End If

        datosModoPuntoEnWireframe.pCandidato = punto_seleccionado
        Refresh()
    End Sub

    ''' <summary>
    ''' Same nearest-point search over datosModoMidiendo's points, limited to the 0 to 1000 box; it
    ''' sets only punto_seleccionado.
    ''' </summary>
    Private Sub mouse_moviendo_sin_clic_MODO_MIDIENDO(ByVal e As MouseEventArgs)
        Dim minima_distancia As Double
        Dim distancia As Double
        Dim numPuntoClickeado As Integer


        minima_distancia = 10000
        For i As Integer = 1 To datosModoMidiendo.numeroDePuntos
            If p2d(i).X > 0 And p2d(i).X < 1000 And p2d(i).Y > 0 And p2d(i).Y < 1000 Then
                distancia = Sqrt((p2d(i).X - e.X) * (p2d(i).X - e.X) + (p2d(i).Y - e.Y) * (p2d(i).Y - e.Y))

                If distancia < minima_distancia Then
                    minima_distancia = distancia
                    numPuntoClickeado = i
                End If
            End If

        Next
        punto_seleccionado = p3d(numPuntoClickeado)
        If datosModoMidiendo.numeroDePuntos = 0 Then
            punto_seleccionado = New punto3d
        End If

        Refresh()
    End Sub

    ''' <summary>
    ''' Stores the cursor position in the mouseX and MouseY fields and repaints.
    ''' </summary>
    Private Sub mouse_moviendo_sin_clic_MODO_SELECCIONA_PUNTO_EN_PISO(ByVal e As MouseEventArgs)
        mouseX = e.X
        MouseY = e.Y
        Refresh()
    End Sub
End Class
