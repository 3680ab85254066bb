' Routes mouse movement, wheel, click and key events on this OpenGL view to handlers chosen by the
' current modo_de_trabajo, and runs animated camera moves. Each event handler compares the working
' mode against a chain of constants and forwards to that mode's method. Some modes share a
' handler, and modes not listed either fall back to normal behaviour or ignore the event. Camera
' presets store a destination in CamaraDeVideo and then call IrDondeHayQueIr, which steps eye and
' target along straight lines and repaints after each step. Audience clicks feed points into
' datosModoAudiencia until it reports a complete audience, whose geometry is then copied into a
' free project plane.
Imports System.Threading
Imports System
Imports System.Windows.Forms
Imports System.Threading.Thread
Imports System.Diagnostics.Debug
Imports OpenTK.Input
Imports QuickFont
Imports OpenTK

Imports OpenTK.Graphics.OpenGL

Partial Public Class SoundField_Open_Gl
 Inherits OpenTK.GLControl

   
    ''' <summary>
    ''' Handles hover with no left button held. MODO_MOVER_SPEAKER reuses the floor-point hover
    ''' handler, so moving a speaker tracks a point on the floor. Modes not listed get no hover
    ''' handling.
    ''' </summary>
    Private Sub mouse_moviendo_sin_clic(ByVal e As System.Windows.Forms.MouseEventArgs)
        If modo_de_trabajo = MODO_AUDIENCIA Then
            mouse_moviendo_sin_clic_MODO_AUDIENCIA(e)
        ElseIf modo_de_trabajo = MODO_AUDIENCIA_EN_PISO Then
            mouse_moviendo_sin_clic_MODO_AUDIENCIA_EN_PISO(e)
        ElseIf modo_de_trabajo = MODO_AUDIENCIA_MOUSE Then
            mouse_moviendo_sin_clic_MODO_AUDIENCIA_MOUSE(e)
        ElseIf modo_de_trabajo = MODO_MIDIENDO Then
            mouse_moviendo_sin_clic_MODO_MIDIENDO(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_PISO Then
            mouse_moviendo_sin_clic_MODO_SELECCIONA_PUNTO_EN_PISO(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_SPEAKER Then
            mouse_moviendo_sin_clic_MODO_SELECCIONA_SPEAKER(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_WIREFRAME Then
            mouse_moviendo_sin_clic_MODO_SELECCIONA_PUNTO_EN_WIREFRAME(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_LINEA Then
            mouse_moviendo_sin_clic_MODO_SELECCIONA_PUNTO_EN_LINEA(e)
        ElseIf modo_de_trabajo = MODO_MOVER_SPEAKER Then
            mouse_moviendo_sin_clic_MODO_SELECCIONA_PUNTO_EN_PISO(e)
        End If
    End Sub

    Private Sub mouse_move()
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Taking focus on every move lets KeyDown reach this control while the cursor is over it,
        ' so per-mode keys work without a prior click.
        Me.Focus() 'para  capturar los eventos de teclado
        ' Only the left button counts as a drag; moves with the right or middle button held, or
        ' with no button, go to the hover path.
        If MouseButtons = Windows.Forms.MouseButtons.Left Then
            mouse_arrastrando(e)
        Else
            mouse_moviendo_sin_clic(e)
        End If
    End Sub
    ''' <summary>
    ''' Rotates the eye position about the vertical axis through the origin. Only x and y are
    ''' written back, so the eye keeps its height. The camera target is not changed here.
    ''' </summary>
    Public Sub rotar_camara_horizontalmente(ByVal angulo_a_rotar As Double) 'angulo a_rotar horizontalmente 
        Dim p, pR As New punto3d
        p.x = punto_ojo.x
        p.y = punto_ojo.y
        p.z = punto_ojo.z
        pR = rotar_punto_horizontalmente(p, angulo_a_rotar)
        punto_ojo.x = pR.x
        punto_ojo.y = pR.y
    End Sub
    ''' <summary>
    ''' Returns a rotated copy and leaves the argument untouched. A zero angle, or a point on the z
    ''' axis where no heading exists, returns the copy unchanged.
    ''' </summary>
    Public Function rotar_punto_horizontalmente(ByVal p__ As punto3d, ByVal angulo As Double)
        Dim alfa As Double
        Dim distancia As Double
        Dim angulo_a_rotar As Double
        Dim p As New punto3d
        p.x = p__.x
        p.y = p__.y
        p.z = p__.z

        If angulo = 0 Then
            Return p
        End If
        If p.y = 0 And p.x = 0 Then
            Return p
        End If
        alfa = 0
        ' Measuring to (0,0,p.z) drops the height difference, so this is the horizontal radius
        ' around the z axis.
        distancia = Calculador.distancia_3d(p.x, p.y, p.z, 0, 0, p.z)

        ' Atan2(x, y), with the arguments in that order, measures the heading from the +y axis
        ' toward +x, which matches the Sin and Cos below. For p=(1,0), alfa=π/2. A further π/2
        ' gives π, so the point becomes (0,-1), and a positive angle turns clockwise seen from
        ' above.
        alfa = Math.Atan2(p.x, p.y)
        angulo_a_rotar = Calculador.radian(angulo) + alfa

        p.x = distancia * Math.Sin(angulo_a_rotar)
        p.y = distancia * Math.Cos(angulo_a_rotar)

        Return p
    End Function
    Private Sub mouse_wheel()

        'la accion de la ruedita del mouse. 

    End Sub


    ''' <summary>
    ''' In MODO_AUDIENCIA, MODO_MIDIENDO and MODO_SELECCIONA_PUNTO_EN_WIREFRAME the wheel does
    ''' nothing. The floor-point mode changes the point's height. Every other mode zooms or moves
    ''' the camera.
    ''' </summary>
    Private Sub supermousewheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        Dim punto As New System.Drawing.Point(e.X, e.Y)
        If modo_de_trabajo = MODO_AUDIENCIA Then

        ElseIf modo_de_trabajo = MODO_MIDIENDO Then

        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_PISO Then
            mouseWheel_MODO_SELECCIONA_PUNTO_EN_PISO(e.Delta)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_SPEAKER Then
            mouseWheel_MODO_NORMAL(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_WIREFRAME Then
        Else
            mouseWheel_MODO_NORMAL(e)
        End If
    End Sub
    ''' <summary>
    ''' The wheel direction picks zoom out (negative Delta) or zoom in (positive Delta). Plain zoom
    ''' is used only when the camera is in normal rotation mode and Shift is not held. Otherwise the
    ''' camera steps back or forward by one unit through avanzar. A Delta of zero changes nothing
    ''' but still requests a repaint.
    ''' </summary>
    Private Sub mouseWheel_MODO_NORMAL(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim punto As New System.Drawing.Point(e.X, e.Y)
        If e.Delta < 0 Then 'forward

            If camara.getModo = CamaraDeVideo.MODO_NORMAL_ROTACION And Not My.Computer.Keyboard.ShiftKeyDown Then

                ' Config.tipoDeZoom picks between zooming about the view and zooming toward the
                ' cursor position held in punto.
                If Config.tipoDeZoom = CamaraDeVideo.TIPO_DE_ZOOM_SIMPLE Then
                    camara.zoomOut()
                Else
                    camara.zoomOutAPunto(punto)
                End If

            Else
                camara.avanzar(-1)
            End If
        ElseIf e.Delta > 0 Then
            If camara.getModo = CamaraDeVideo.MODO_NORMAL_ROTACION And Not My.Computer.Keyboard.ShiftKeyDown Then


                If Config.tipoDeZoom = CamaraDeVideo.TIPO_DE_ZOOM_SIMPLE Then
                    camara.zoomIn()
                Else
                    camara.zoomInAPunto(punto)
                End If

            Else
                camara.avanzar(1)
            End If
        End If
        ' Invalidate queues a repaint instead of drawing right away, so several wheel notches can
        ' merge into one frame.
        Me.Invalidate()
    End Sub
    Private Sub mouseWheel_MODO_SELECCIONA_PUNTO_EN_PISO(ByVal valor As Integer)
 
        ' Only a negative Delta lowers the candidate height. Zero or positive raises it. Refresh
        ' repaints at once so the new height shows immediately.
        If valor < 0 Then
            datosModoPuntoPiso.disminuirAltura()
        Else
            datosModoPuntoPiso.aumentarAltura()
        End If
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Builds an audience from floor-picked points and writes it into a project plane. When
    ''' Config.audienciaCreadaAManoSeraNueva is false, the audience found at punto_seleccionado
    ''' replaces the auxiliary one first. Otherwise the auxiliary audience already held by
    ''' datosModoAudiencia is used as is.
    ''' </summary>
    Private Sub crearAudienciaCreadaConMouseEnPiso()
        Dim aa As New Superficie_de_audiencia


        If Config.audienciaCreadaAManoSeraNueva Then


        Else
            aa = datosModoAudiencia.getAudiencia(punto_seleccionado)
            datosModoAudiencia.setAudienciaAuxiliar(aa)
        End If


        Dim nSuperficie As Integer
        Dim AuxAudi As Superficie_de_audiencia
        Dim cpy As Superficie_de_audiencia


        ' A result of -1 means no free audience slot. In that case a new one is added through the
        ' main form, and the highest index, numeroDePlanos, is taken as the new slot.
        nSuperficie = project.determinaSiguienteAudienciaDisponible
        If nSuperficie = -1 Then
            acceso.mainForm.añadeUnaAudiencia()
            nSuperficie = project.numeroDePlanos
        End If
        AuxAudi = New Superficie_de_audiencia


        AuxAudi = datosModoAudiencia.getAudienciaAuxiliar
        cpy = project.plano(nSuperficie)


        ' Only location, both widths, L, alfa and rotation are copied into the project plane. The
        ' plane is then switched on and its points recomputed, so the copied geometry is drawn
        ' before the controls and the system are notified.
        cpy.setUbicacion(AuxAudi.ubicacion)


        cpy.ancho1 = AuxAudi.ancho1
        cpy.ancho2 = AuxAudi.ancho2
        cpy.L = AuxAudi.L
        cpy.setAlfa(AuxAudi.getAlfa)
        cpy.setRotacion(AuxAudi.getRotacion)
        cpy.setOn(True)
        cpy.actualizar_puntos()
        Controles.actualiza_controles_audiencias()
        Manejador.variacion_en_sistema(False)


    End Sub
    ''' <summary>
    ''' Follows the same steps as the floor variant, with the point buffer resetting differently.
    ''' The reset of the collected P1/P2/P3 points happens here, before the geometry is copied,
    ''' whereas the floor variant's caller resets after creation.
    ''' </summary>
    Private Sub enviaAudienciaCreadaConMouse()

        Dim aa As New Superficie_de_audiencia


        If Config.audienciaCreadaAManoSeraNueva Then
           


        Else
            aa = datosModoAudiencia.getAudiencia(punto_seleccionado)
            datosModoAudiencia.setAudienciaAuxiliar(aa)
        End If
        datosModoAudiencia.resetP1P2P3()

        Dim nSuperficie As Integer
        Dim AuxAudi As Superficie_de_audiencia
        Dim cpy As Superficie_de_audiencia


        nSuperficie = project.determinaSiguienteAudienciaDisponible
        If nSuperficie = -1 Then
            acceso.mainForm.añadeUnaAudiencia()
            nSuperficie = project.numeroDePlanos
        End If
        AuxAudi = New Superficie_de_audiencia
      
        AuxAudi = datosModoAudiencia.getAudienciaAuxiliar
        cpy = project.plano(nSuperficie)


        cpy.setUbicacion(AuxAudi.ubicacion)


        cpy.ancho1 = AuxAudi.ancho1
        cpy.ancho2 = AuxAudi.ancho2
        cpy.L = AuxAudi.L
        cpy.setAlfa(AuxAudi.getAlfa)
        cpy.setRotacion(AuxAudi.getRotacion)
        cpy.setOn(True)
        cpy.actualizar_puntos()
        Controles.actualiza_controles_audiencias()
        Manejador.variacion_en_sistema(False)

    End Sub

    Private Sub mouseClick_MODO_AUDIENCIA_EN_PISO(ByVal e As System.EventArgs)
      
        ' Each click adds the current floor candidate point. Only once datosModoAudiencia reports
        ' enough points is the audience created and the point buffer cleared for the next one.
        datosModoAudiencia.recibe_punto(datosModoPuntoPiso.pCandidato)
        If datosModoAudiencia.isAudienciaLista Then
            crearAudienciaCreadaConMouseEnPiso()
            datosModoAudiencia.resetP1P2P3()
        End If

    End Sub

    Private Sub mouseClick_MODO_AUDIENCIA(ByVal e As System.EventArgs)
        ' Uses the picked point under the mouse instead of the floor candidate. The buffer reset
        ' is done inside enviaAudienciaCreadaConMouse.
        datosModoAudiencia.recibe_punto(punto_seleccionado)
        If datosModoAudiencia.isAudienciaLista Then
            enviaAudienciaCreadaConMouse()
        End If
    End Sub

    Private Sub mouseClick_MODO_NORMAL(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' A click moves the camera only when a destination has been flagged in CamaraDeVideo. The
        ' move uses 20 steps over 1000 ms, which is 50 ms per step.
        If CamaraDeVideo.getHayQueIr() Then
            IrDondeHayQueIr(20, 1000)

        End If

    End Sub
    Private Sub mouseClick_MODO_SELECCIONA_PUNTO_EN_WIREFRAME(ByVal e As System.EventArgs)

        ' The wireframe and line modes share the same data object, so both store the current
        ' candidate into the same memory.
        datosModoPuntoEnWireframe.guardaCandidatoEnMemoria()
        Me.Refresh()

    End Sub
    Private Sub mouseClick_MODO_SELECCIONA_PUNTO_EN_LINEA(ByVal e As System.EventArgs)

        datosModoPuntoEnWireframe.guardaCandidatoEnMemoria()
        Me.Refresh()

    End Sub
    Private Sub mouseClick_MODO_SELECCIONA_PUNTO_EN_PISO(ByVal e As System.EventArgs)
        datosModoPuntoPiso.guardaCandidatoEnMemoria()
        Me.Refresh()

    End Sub
    Private Sub mouseClick_MODO_AUDIENCIA_MOUSE(ByVal e As System.EventArgs)

        ' A click only confirms a selection. While an audience is being chosen it switches to
        ' modifying it, and later keys then edit that audience.
        If datosModoAudienciaMouse.seleccionandoAudiencia Then
            datosModoAudienciaMouse.cambioAModificando()
            Me.Refresh()
        End If


    End Sub
    Private Sub mouseClick_MODO_MIDIENDO(ByVal e As System.EventArgs)
        datosModoMidiendo.recibe_punto(punto_seleccionado)
    End Sub
    Private Sub mouseclick()


    End Sub

    ''' <summary>
    ''' Records this view's identifier as the last 3D window used before dispatching, so later
    ''' actions can find which view was clicked. Modes not listed, including speaker selection and
    ''' speaker moving, get the normal click handling.
    ''' </summary>
    Private Sub manejadorClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

        Manejador.setUltimaVentana3dOcupada(numero_de_identificacion)

        If modo_de_trabajo = MODO_AUDIENCIA Then
            mouseClick_MODO_AUDIENCIA(e)
        ElseIf modo_de_trabajo = MODO_AUDIENCIA_EN_PISO Then
            mouseClick_MODO_AUDIENCIA_EN_PISO(e)
        ElseIf modo_de_trabajo = MODO_AUDIENCIA_MOUSE Then
            mouseClick_MODO_AUDIENCIA_MOUSE(e)
        ElseIf modo_de_trabajo = MODO_MIDIENDO Then
            mouseClick_MODO_MIDIENDO(e)

        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_PISO Then
            mouseClick_MODO_SELECCIONA_PUNTO_EN_PISO(e)

        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_WIREFRAME Then
            mouseClick_MODO_SELECCIONA_PUNTO_EN_WIREFRAME(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_LINEA Then
            mouseClick_MODO_SELECCIONA_PUNTO_EN_LINEA(e)

        Else
            'modo normal. 
            mouseClick_MODO_NORMAL(e)
        End If

    End Sub


    ''' <summary>
    ''' Animates the camera from its current eye and target to the destination stored in
    ''' CamaraDeVideo by straight-line interpolation. Expects numero_de_pasos of at least 1. The
    ''' work runs on the calling thread, sleeping and repainting each step, so the call returns only
    ''' after about tiempoMS in total. vamosYendoDondeHayQueIr is true for the whole move.
    ''' </summary>
    Public Sub IrDondeHayQueIr(ByVal numero_de_pasos As Integer, ByVal tiempoMS As Integer)
        vamosYendoDondeHayQueIr = True
        ' tiempoMS becomes the delay per step, rounded to an Integer. For example, 1000 ms over 20
        ' steps gives 50, 400 gives 20, and 500 gives 25.
        tiempoMS = tiempoMS / numero_de_pasos

        Dim ubicacionActual() As punto3d
        ' The arrays are sized to numero_de_pasos + 1 so indices 1..numero_de_pasos can be used
        ' directly. Index 0 is left empty.
        ReDim ubicacionActual(numero_de_pasos)
        Dim apuntaActual() As punto3d
        ReDim apuntaActual(numero_de_pasos)
        Dim pU, pA, In_U, In_A As punto3d
        pU = New punto3d()
        pA = New punto3d()
        In_U = New punto3d()
        In_A = New punto3d()
        pA.x = CamaraDeVideo.getPuntoAlQueHayQueIrApunta.x
        pA.y = CamaraDeVideo.getPuntoAlQueHayQueIrApunta.y
        pA.z = CamaraDeVideo.getPuntoAlQueHayQueIrApunta.z

        pU.x = CamaraDeVideo.getPuntoAlQueHayQueIrUbicacion.x
        pU.y = CamaraDeVideo.getPuntoAlQueHayQueIrUbicacion.y
        pU.z = CamaraDeVideo.getPuntoAlQueHayQueIrUbicacion.z

        In_U.x = camara.getUbicacion.x
        In_U.y = camara.getUbicacion.y
        In_U.z = camara.getUbicacion.z


        In_A.x = camara.getObjetivo.x
        In_A.y = camara.getObjetivo.y
        In_A.z = camara.getObjetivo.z

        Dim I As Integer
        Dim p_tmp As New punto3d
        Dim p_to_apunta, p_dif_apunta As punto3d
        Dim dif_U As New punto3d

        p_dif_apunta = New punto3d

        ' The per-step increment is the total displacement divided by the step count. Step n is
        ' the start plus n increments, so the last step lands on the destination.
        dif_U.x = (pU.x - In_U.x) / numero_de_pasos
        dif_U.y = (pU.y - In_U.y) / numero_de_pasos
        dif_U.z = (pU.z - In_U.z) / numero_de_pasos


        p_dif_apunta.x = (pA.x - In_A.x) / numero_de_pasos
        p_dif_apunta.y = (pA.y - In_A.y) / numero_de_pasos
        p_dif_apunta.z = (pA.z - In_A.z) / numero_de_pasos


        For n As Integer = 1 To numero_de_pasos
            ubicacionActual(n) = New punto3d
            apuntaActual(n) = New punto3d

            ubicacionActual(n).x = In_U.x + dif_U.x * (n)
            ubicacionActual(n).y = In_U.y + dif_U.y * (n)
            ubicacionActual(n).z = In_U.z + dif_U.z * (n)

            apuntaActual(n).x = In_A.x + p_dif_apunta.x * (n)
            apuntaActual(n).y = In_A.y + p_dif_apunta.y * (n)
            apuntaActual(n).z = In_A.z + p_dif_apunta.z * (n)
        Next

        ' Sleeping before each step spreads the frames evenly. Refresh forces an immediate
        ' repaint, which a plain Invalidate would not do while this loop holds the thread.
        For i = 1 To numero_de_pasos
            Thread.Sleep(tiempoMS)
            p_tmp = ubicacionActual(i)
            p_to_apunta = apuntaActual(i)

            camara.setUbicacionXYZ(p_tmp.x, p_tmp.y, p_tmp.z)
            camara.setObjetivo(p_to_apunta.x, p_to_apunta.y, p_to_apunta.z)

            Me.Refresh()

        Next
        ' Clearing the flag stops a later normal-mode click from repeating the same move.
        CamaraDeVideo.setHayQueIr(False)
        vamosYendoDondeHayQueIr = False
        Me.Refresh()

    End Sub
    ''' <summary>
    ''' Makes two consecutive moves toward the same target point. The first goes to (-50,0,30) and
    ''' the second to (-0.1,0,30), each in 20 steps of 25 ms. Changing ubicacion_nuevo between the
    ''' calls is harmless because IrDondeHayQueIr has already finished and copied its coordinates.
    ''' </summary>
    Public Sub viewParaTextureEditor()
        Dim pAC_nuevo, ubicacion_nuevo As New punto3d
        ubicacion_nuevo.x = -50
        ubicacion_nuevo.y = 0
        ubicacion_nuevo.z = 30

        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(pAC_nuevo, ubicacion_nuevo)
        IrDondeHayQueIr(20, 500)
        ubicacion_nuevo.x = -0.1
        ubicacion_nuevo.y = 0
        ubicacion_nuevo.z = 30

        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(pAC_nuevo, ubicacion_nuevo)
        IrDondeHayQueIr(20, 500)

    End Sub
    ''' <summary>
    ''' Approaches the plan view in two stages, first to (0,-50,70) and then to (0,-0.1,120), each
    ''' in 20 steps over 500 ms.
    ''' </summary>
    Public Sub viewPlan()
        Dim pAC_nuevo, ubicacion_nuevo As New punto3d
        ubicacion_nuevo.x = 0
        ubicacion_nuevo.y = -50
        ubicacion_nuevo.z = 70

        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(pAC_nuevo, ubicacion_nuevo)
        IrDondeHayQueIr(20, 500)
        ubicacion_nuevo.x = 0
        ubicacion_nuevo.y = -0.1
        ubicacion_nuevo.z = 120

        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(pAC_nuevo, ubicacion_nuevo)
        IrDondeHayQueIr(20, 500)

    End Sub
    ''' <summary>
    ''' Makes a single 20-step, 1000 ms move to an eye at (0,-100,0) looking at a freshly
    ''' constructed target point.
    ''' </summary>
    Public Sub viewSide()
        Dim pAC_nuevo, ubicacion_nuevo As New punto3d
        ubicacion_nuevo.x = 0
        ubicacion_nuevo.y = -100
        ubicacion_nuevo.z = 0

        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(pAC_nuevo, ubicacion_nuevo)
        IrDondeHayQueIr(20, 1000)

    End Sub

    ''' <summary>
    ''' Makes a single 20-step, 1000 ms move to an eye at (100,0,0) looking at a freshly constructed
    ''' target point.
    ''' </summary>
    Public Sub viewFront()
        Dim pAC_nuevo, ubicacion_nuevo As New punto3d
        ubicacion_nuevo.x = 100
        ubicacion_nuevo.y = 0
        ubicacion_nuevo.z = 0

        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(pAC_nuevo, ubicacion_nuevo)
        IrDondeHayQueIr(20, 1000)
    End Sub
    ''' <summary>
    ''' Makes a single 20-step, 1000 ms move to an eye at (-50,-50,30) looking at a freshly
    ''' constructed target point.
    ''' </summary>
    Public Sub viewdefault()
        Dim pAC_nuevo, ubicacion_nuevo As New punto3d
        ubicacion_nuevo.x = -50
        ubicacion_nuevo.y = -50
        ubicacion_nuevo.z = 30

        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(pAC_nuevo, ubicacion_nuevo)
        IrDondeHayQueIr(20, 1000)

    End Sub
  
    Public Sub destruccion()
        ' Teardown of this view is handed to Manejador, keyed by this view's identifier.
        Manejador.destruye_opengl(numero_de_identificacion)


    End Sub


    Private Sub keyPressed(ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    ''' <summary>
    ''' Routes keys by mode. The floor-audience mode shares the audience key handler. Modes not
    ''' listed ignore the keyboard.
    ''' </summary>
    Private Sub SoundField_Open_Gl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If modo_de_trabajo = MODO_AUDIENCIA Then
            keyPressed_MODO_AUDIENCIA(e)
        ElseIf modo_de_trabajo = MODO_AUDIENCIA_EN_PISO Then
            keyPressed_MODO_AUDIENCIA(e)
        ElseIf modo_de_trabajo = MODO_AUDIENCIA_MOUSE Then
            keyPressed_MODO_AUDIENCIA_MOUSE(e)

        ElseIf modo_de_trabajo = MODO_MIDIENDO Then
            keyPressed_MODO_MIDIENDO(e)
        ElseIf modo_de_trabajo = MODO_NORMAL Then
            keyPressed_MODO_NORMAL(e)
        ElseIf modo_de_trabajo = MODO_ROTAR_SPEAKER_CON_MOUSE Then
            keyPressed_MODO_ROTAR_SPEAKER_CON_MOUSE(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_PISO Then
            keyPressed_MODO_SELECCIONA_PUNTO_EN_PISO(e)

        ElseIf modo_de_trabajo = MODO_SELECCIONA_SPEAKER Then
            keyPressed_MODO_SELECCIONA_SPEAKER(e)

        ElseIf modo_de_trabajo = MODO_SOMBRAS Then
            keyPressed_MODO_SOMBRAS(e)
        ElseIf modo_de_trabajo = MODO_ESFERA Then
            keyPressed_MODO_ESFERA(e)

        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_WIREFRAME Then
            keyPressed_MODO_SELECCIONA_PUNTO_EN_WIREFRAME(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_LINEA Then
            keyPressed_MODO_SELECCIONA_PUNTO_EN_LINEA(e)

        ElseIf modo_de_trabajo = MODO_AJUSTE_POSICION_SPEAKER Then
            keyPressed_MODO_AJUSTE_POSICION_SPEAKER(e)

        ElseIf modo_de_trabajo = MODO_RECTANGULO_SELECCIONADOR Then
            keyPressed_MODO_RECTANGULO_SELECCIONADOR(e)
        ElseIf modo_de_trabajo = MODO_MOVER_SPEAKER Then

            keyPressed_MODO_MOVER_SPEAKER(e)

        End If

    End Sub

    Private Sub keyPressed_MODO_AUDIENCIA_MOUSE(ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim evento As Integer = e.KeyCode
        ' Escape leaves the mode, clears its data and notifies the system. The following check is
        ' separate, so the key code can also be forwarded if the state is still modifying after
        ' the reset.
        If e.KeyCode = Keys.Escape Then
            setModoDeTrabajo(MODO_NORMAL)
            datosModoAudienciaMouse.reset()
            Manejador.variacion_en_sistema(False)

        End If

        If datosModoAudienciaMouse.modificandoAudiencia = True Then
            ' While an audience is being modified, every key code, not only Escape, is passed on
            ' as an Integer for the data object to interpret.
            datosModoAudienciaMouse.recibeCambioModo(evento)
            Me.Refresh()

        End If
    End Sub

    Private Sub keyPressed_MODO_MOVER_SPEAKER(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            setModoDeTrabajo(MODO_NORMAL)
            Manejador.variacion_en_sistema(False)

        End If
    End Sub

    ''' <summary>
    ''' Escape returns to normal mode. Otherwise L, R, F and M act on the speaker nearest the mouse.
    ''' For L, R and F, a nearest-speaker number of 0 means none, and nothing happens.
    ''' </summary>
    Private Sub keyPressed_MODO_SELECCIONA_SPEAKER(ByVal e As System.Windows.Forms.KeyEventArgs)
      
        If e.KeyCode = Keys.Escape Then
            setModoDeTrabajo(MODO_NORMAL)
            Manejador.variacion_en_sistema(False)
        Else
            If e.KeyCode = Keys.L Then 'pasaje al Locate del speaker mas cercano al mouse
                Dim numero_del_speaker_destino As Integer
                numero_del_speaker_destino = nDeSpeakerMasCercanoSeleccionando

                If numero_del_speaker_destino <> 0 Then
                    ' The mode is set directly to normal, bypassing setModoDeTrabajo, for the
                    ' length of the camera move. Afterwards it is restored through
                    ' setModoDeTrabajo, so selection resumes once the 20 steps of 20 ms finish.
                    modo_de_trabajo = MODO_NORMAL
                    Me.Refresh()
                    Controles.c_speaker(numero_del_speaker_destino).irALocate()
                    IrDondeHayQueIr(20, 400)
                    setModoDeTrabajo(MODO_SELECCIONA_SPEAKER)
                    Me.Refresh()
                  
                End If
            ElseIf e.KeyCode = Keys.R Then 'rotación del speaker con el mouse
                Dim nSpeaker As Integer = nDeSpeakerMasCercanoSeleccionando
                If nSpeaker <> 0 Then
                    setModoDeTrabajo(MODO_ROTAR_SPEAKER_CON_MOUSE)
                    ' The speaker number is assigned before reset is called on the rotation data.
                    datosModoRotarSpeaker.numeroDeSpeaker = nSpeaker
                    datosModoRotarSpeaker.reset()
                    Me.Refresh()

                End If
            ElseIf e.KeyCode = Keys.F Then
                Dim nSpeaker As Integer = nDeSpeakerMasCercanoSeleccionando
                If nSpeaker <> 0 Then
                    datosModoAjustePosicionSpeaker.nDeSpeakerActual = nSpeaker
                    ' The camera moves behind the speaker first and the adjustment dialog is shown
                    ' before the mode flag changes. The mode is written directly without
                    ' setModoDeTrabajo.
                    irHaciaAtrasDelParlanteParaAjusteFino(nSpeaker)
                    Controles.haceAparecerDialogo_modo_ajuste()
                    modo_de_trabajo = MODO_AJUSTE_POSICION_SPEAKER
                    Me.Refresh()
                End If
            ElseIf e.KeyCode = Keys.M Then
                ' Stores the nearest speaker number and switches the mode directly. In
                ' MODO_MOVER_SPEAKER, hover follows floor points and Escape returns to normal.
                datosModoMoverSpeaker.n = nDeSpeakerMasCercanoSeleccionando
                modo_de_trabajo = MODO_MOVER_SPEAKER
                Me.Refresh()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws text immediately in window pixel coordinates. A QuickFont instance is built and
    ''' disposed on every call. The text is drawn over a background box with depth writes off and
    ''' both matrices saved and restored.
    ''' </summary>
    Public Sub dibujaTextoEnCoordenadas2d_DEPRECATED(ByVal texto As String, ByVal x As Integer, ByVal y As Integer, ByVal tamaño As Single, ByVal r As Integer, ByVal g As Integer, ByVal b As Integer)
        Dim myFont = New System.Drawing.Font("arial", tamaño)
        Dim fontFloat As QFont = New QFont(myFont)
        Dim mySize = fontFloat.Measure(texto)
        GL.MatrixMode(MatrixMode.Projection)
        GL.PushMatrix()
        GL.LoadIdentity()
        ' With bottom=Height and top=0, y grows downward like window coordinates, so (x, y) is
        ' measured from the top-left corner.
        GL.Ortho(0, Me.Width, Me.Height, 0, 0, 1)
        GL.MatrixMode(MatrixMode.Modelview)
        GL.PushMatrix()
        GL.LoadIdentity()
        GL.DepthMask(False)
        GL.Disable(EnableCap.Blend)
        'dibujo un rectangulito de fondo 


        GL.Color3(Config.coloresUI.backColorDeTextoEnPantalla3d)
        ' The background box pads the measured text by 4 px on each side and 1 px above and below.
        ' For text 60×14 at (100,20), the box runs from (96,19) to (164,35).
        GL.Begin(PrimitiveType.Quads)
        GL.Vertex2(x - 4, y - 1)
        GL.Vertex2(x + mySize.Width + 4, y - 1)
        GL.Vertex2(x + mySize.Width + 4, y + mySize.Height + 1)
        GL.Vertex2(x - 4, y + mySize.Height + 1)
        GL.End()

        Dim miColor = System.Drawing.Color.FromArgb(r, g, b)
        fontFloat.Options.Colour = miColor

        QuickFont.QFont.Begin()
        GL.Translate(CType(x, Single), CType(y, Single), 0)
        fontFloat.Print(texto)
        GL.Disable(EnableCap.Texture2D)
        GL.DepthMask(True)

        ' Modelview was pushed last, so it is popped first. Projection is then popped and
        ' Modelview reselected, leaving the matrix mode as it was before the call.
        GL.PopMatrix()    ' Restore the Modelview Matrix ... etc
        GL.MatrixMode(MatrixMode.Projection)
        GL.PopMatrix() ' ... ditto
        GL.MatrixMode(MatrixMode.Modelview) ' Put us back into the Modelview Matrix
        QFont.End()
        GL.Enable(EnableCap.Blend)
        fontFloat.Dispose()
        myFont.Dispose()

        ' When the texture was loaded locally, it is reloaded from project.textura.texturePath
        ' after the text is drawn.
        If texturaCargadaLocalmente Then cargar_textura_de_file(project.textura.texturePath)

    End Sub
    Public Sub dibujaFrecuencia()
        Dim ancho, largo As Integer
        Dim texto As String
        ancho = Me.Width
        largo = Me.Height
        ' Builds the frequency label from the bandwidth setting. Fractional-octave bands show
        ' frecuencia_f1 with the band width, while A and Z weighting show an average label without
        ' a frequency.
        If ancho_de_banda = Constantes.ANCHO_BANDA_TERCIO_OCTAVA Then
            texto = "Freq: " & frecuencia_f1 & " 1/3 Oct"
        ElseIf ancho_de_banda = Constantes.ANCHO_BANDA_PONDERACION_A Then
            texto = "Freq: dBA Average"
        ElseIf ancho_de_banda = Constantes.ANCHO_BANDA_PONDERACION_Z Then
            texto = "Freq: Linear Average"
        ElseIf ancho_de_banda = Constantes.ANCHO_BANDA_UNA_OCTAVA Then
            texto = "Freq: " & frecuencia_f1 & " 1 Oct"
        ElseIf ancho_de_banda = Constantes.ANCHO_BANDA_DOS_OCTAVAS Then
            texto = "Freq: " & frecuencia_f1 & " 2 Oct"
        End If

        ' The label is placed 55 px left of the horizontal centre and 20 px from the top. On an
        ' 800 px wide view, x is 345.
        dibujaTextoEnCoordenadas2d(texto, ancho / 2 - 55, 20, 11)
    End Sub
    ''' <summary>
    ''' Nothing is drawn here. The text and its point are queued in datosParaTextoEnLote to be drawn
    ''' in a later batch.
    ''' </summary>
    Public Sub dibujaTextoEnCoordenadas2d(ByVal texto As String, ByVal x As Integer, ByVal y As Integer, ByVal tamaño As Single)
        Dim punto As New System.Drawing.Point(x, y)
        datosParaTextoEnLote.tragateTextoYPunto(texto, punto)

    End Sub

End Class
