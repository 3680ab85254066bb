' Computes and draws sound-pressure levels over the scene's planes in the OpenGL control, along
' with a line-of-sight shadow view and a few 2D overlays and mode switches. Calcula_campo_sonoro
' evaluates calcula_spl_en at the centre of each mesh quad on every authorized plane and stores a
' colour index per quad in cuadriculas. pinta_spl_en_audiencias later draws from those stored
' indices, so it depends on that array being filled first. genera_y_pinta_simulacion_hd bypasses
' the stored grid: it builds a finer mesh per plane and draws each quad as soon as its level is
' known. dibuja_MODO_SOMBRAS colours quads from haySombraEnPunto, which intersects
' speaker-to-point lines with the other planes, and all geometry is sent to GL with project z as
' GL y and project y negated as GL z.
Imports OpenTK
Imports OpenTK.Graphics.OpenGL

Partial Public Class SoundField_Open_Gl

    Inherits GLControl


    ''' <summary>
    ''' Draws the overlay for multi-speaker rectangle selection in this order: speaker markers and
    ''' the mode name, then the outline from p1 to p2 in pixel space once the first corner is set,
    ''' then the key hints and the copied-speaker count as text.
    ''' </summary>
    Public Sub dibuja_MODO_RECTANGULO_SELECCIONADOR()

        marcaUbicaciones2dDeSpeakers()

        dibujaElNombreDelModo("Mode: Select multiple speakers")

        ' Both matrices are pushed and reset so the outline can use window pixels. Ortho puts y =
        ' 0 at the top and y = Height at the bottom, matching mouse coordinates, and the pops
        ' below restore the 3D view for whatever draws next.
        GL.MatrixMode(MatrixMode.Projection)
        GL.PushMatrix()
        GL.LoadIdentity()
        GL.Ortho(0.0, Me.Width, Me.Height, 0.0, 0.0, 1.0)

        GL.MatrixMode(MatrixMode.Modelview)
        GL.PushMatrix()
        GL.LoadIdentity()

        ' Depth writes and blending are off while the outline is drawn, so it neither hides later
        ' geometry nor blends. Both are switched back on after the pops.
        GL.DepthMask(False)
        GL.Disable(EnableCap.Blend)
        GL.Color3(Config.coloresUI.backColorDeTextoEnPantalla3d)

        Dim info As String

        If datosModoRectanguloSeleccionador.p1YaEstaElegido = True Then

            Dim esquina1 As New Point
            esquina1.X = datosModoRectanguloSeleccionador.p1.X
            esquina1.Y = datosModoRectanguloSeleccionador.p1.Y

            Dim esquina2 As New Point
            esquina2.X = datosModoRectanguloSeleccionador.p2.X
            esquina2.Y = datosModoRectanguloSeleccionador.p2.Y

            ' Four separate two-vertex segments trace (x1,y1)-(x2,y1)-(x2,y2)-(x1,y2) and back, so
            ' p1 and p2 can be any two opposite corners in either order.
            GL.Begin(PrimitiveType.Lines)

            GL.Vertex2(esquina1.X, esquina1.Y)
            GL.Vertex2(esquina2.X, esquina1.Y)

            GL.Vertex2(esquina2.X, esquina1.Y)
            GL.Vertex2(esquina2.X, esquina2.Y)

            GL.Vertex2(esquina2.X, esquina2.Y)
            GL.Vertex2(esquina1.X, esquina2.Y)


            GL.Vertex2(esquina1.X, esquina2.Y)
            GL.Vertex2(esquina1.X, esquina1.Y)
            GL.End()

        End If


        GL.Disable(EnableCap.Texture2D)
        GL.DepthMask(True)
        GL.PopMatrix()
        GL.MatrixMode(MatrixMode.Projection)
        GL.PopMatrix()
        GL.MatrixMode(MatrixMode.Modelview)
        GL.Enable(EnableCap.Blend)

        ' The text is drawn after the matrices are restored; dibujaTextoEnCoordenadas2d takes its
        ' own pixel position, here 10 px from the left at y 33 and y 48.
        info = "Press C to copy selected speakers / D for Do to Selected"
        dibujaTextoEnCoordenadas2d(info, 10, 33, 10)

        ' The count line appears only when at least one speaker has been copied; for example, 3
        ' gives "3 speaker(s) copied".
        If project.numeroDeSpeakersCopiados > 0 Then
            info = "" & project.numeroDeSpeakersCopiados & " speaker(s) copied"
            dibujaTextoEnCoordenadas2d(info, 10, 48, 10)
        End If

        ' While the locally loaded texture flag is set, the texture is reloaded from the project's
        ' texture path every time this overlay is drawn.
        If Me.texturaCargadaLocalmente = True Then
            cargar_textura_de_file(project.textura.texturePath)
        End If

    End Sub


    ''' <summary>
    ''' This does not flip anything: it always switches to the point-on-line selection mode and
    ''' repaints.
    ''' </summary>
    Public Sub toggleModoSelectPuntoEnLinea()

        setModoDeTrabajo(MODO_SELECCIONA_PUNTO_EN_LINEA)
        Me.Refresh()

    End Sub


    ''' <summary>
    ''' Like the method above, this always selects the point-on-wireframe mode, so calling it twice
    ''' leaves the mode unchanged.
    ''' </summary>
    Public Sub toggleModoSelectPointEnWireframe()

        setModoDeTrabajo(MODO_SELECCIONA_PUNTO_EN_WIREFRAME)
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Flips the probe-on-microphones setting, notifies Manejador of a system change and repaints
    ''' so the new setting shows at once. Calling it twice restores the original value.
    ''' </summary>
    Public Sub toggleProbeOnMics()

        Config.probeOnMics = Not (Config.probeOnMics)
        Manejador.variacion_en_sistema(False)
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Uses the same flip, notify and repaint sequence as toggleProbeOnMics, for the
    ''' probe-on-audiences setting.
    ''' </summary>
    Public Sub toggleProbeOnAudiencias()

        Config.probeOnAudiences = Not (Config.probeOnAudiences)
        Manejador.variacion_en_sistema(False)
        Me.Refresh()

    End Sub

    Private Sub dibuja_MODO_SOMBRAS()

        ' Surface and box authorization is refreshed first because both the plane loop and
        ' haySombraEnPunto filter on autorizado.
        project.autorizacionDeSuperficies()
        project.autorizacionDeCajas()

        Dim Malla As New Malla_de_spl
        Dim p As New punto3d
        Dim color As New Color
        Dim cuadrilatero As New Cuadrilatero_de_malla

        ' Plane indices start at 1. Each authorized plane uses its own stored mesh, and cells run
        ' from 1 to numero-1 in each direction, the same range the SPL methods use.
        For N_plano = 1 To project.numeroDePlanos

            If project.plano(N_plano).autorizado = True Then

                Malla = project.plano(N_plano).malla

                Dim M As Integer
                Dim N As Integer

                ' The grid is allocated only when absent, so colour indices already stored for
                ' pinta_spl_en_audiencias, which reads this same grid, are kept.
                If cuadriculas(N_plano) Is Nothing Then
                    ReDim cuadriculas(N_plano)(Malla.numero_de_x, Malla.numero_de_y)
                End If


                Dim tengo_linea_de_vista As Boolean
                For M = 1 To Malla.numero_de_x - 1

                    For N = 1 To Malla.numero_de_y - 1

                        p = Malla.cuadrilatero(M, N).punto_central
                        ' True here means every authorized speaker is blocked at p, and only such
                        ' cells receive a quad.
                        tengo_linea_de_vista = haySombraEnPunto(p, N_plano)

                        If tengo_linea_de_vista = True Then

                            color = Colores.sombraTrue

                        Else

                            color = Colores.sombraFalse

                        End If


                        If tengo_linea_de_vista = True Then


                            GL.Begin(PrimitiveType.Quads)

                            GL.Color3(color)

                            ' Each vertex is remapped to GL axes as (x, z, -y); for example, mesh
                            ' point (1, 2, 3) is sent as (1, 3, -2). The SPL drawing methods use
                            ' the same mapping.
                            For o = 1 To 4

                                cuadrilatero.p(o).x = Malla.cuadrilatero(M, N).p(o).x

                                cuadrilatero.p(o).y = Malla.cuadrilatero(M, N).p(o).z

                                cuadrilatero.p(o).z = -Malla.cuadrilatero(M, N).p(o).y


                                GL.Vertex3(cuadrilatero.p(o).x, cuadrilatero.p(o).y, cuadrilatero.p(o).z)

                            Next
                            GL.End()

                        End If


                    Next




                Next


            End If

        Next

        Dim info As String
        Dim x As Integer = 10
        Dim y As Integer = 20
        Dim y2 As Integer = 40
        Dim size As Integer = 20


        ' The label is drawn at pixel (10, 20) with size 20, after all quads.
        info = "Shadow mode"

        dibujaTextoEnCoordenadas2d(info, x, y, size)

    End Sub

    ''' <summary>
    ''' For each authorized speaker, tests whether some other authorized plane cuts the straight
    ''' line from the speaker to p. Plane nAudiencia, which holds p, is skipped so the point does
    ''' not shadow itself. Returns True only when every authorized speaker is cut off, and also when
    ''' there are no authorized speakers at all.
    ''' </summary>
    Private Function haySombraEnPunto(ByVal p_ As punto3d, ByVal nAudiencia As Integer)

        ' p is copied into a new punto3d so the caller's point is left untouched.
        Dim p As New punto3d
        p.x = p_.x
        p.y = p_.y
        p.z = p_.z

        Dim toReturn As Boolean = True

        Dim vistaSpeaker As Boolean = True

        Dim m As New punto3d
        Dim datcalc As New punto3d

        ' seleccionado(d) becomes True once any plane blocks speaker d; index 0 is never used.
        Dim seleccionado() As Boolean
        ReDim seleccionado(project.numeroDeSpeakers)

        Dim d, i As Integer

        For d = 1 To project.numeroDeSpeakers

            seleccionado(d) = False

        Next


        For d = 1 To project.numeroDeSpeakers

            If project.speaker(d).autorizado = True Then

                ' m is the direction vector from the speaker to p.
                m.x = p.x - project.speaker(d).forma.ubicacion.x

                m.y = p.y - project.speaker(d).forma.ubicacion.y

                m.z = p.z - project.speaker(d).forma.ubicacion.z

                For i = 1 To project.numeroDePlanos

                    If i <> nAudiencia Then
                        If project.plano(i).autorizado = True Then
                            ' Finds where the speaker-to-p line meets plane i, using the plane's
                            ' A, B, C and D. It solves for x first, then gets y and z by following
                            ' the line's slope relative to x from the speaker position; these
                            ' steps divide by m.x.
                            datcalc.x = _
                             project.plano(i).A * m.y * project.speaker(d).forma.ubicacion.x + _
                             project.plano(i).C * m.z * project.speaker(d).forma.ubicacion.x - _
                             project.plano(i).A * project.speaker(d).forma.ubicacion.y * m.x - _
                             project.plano(i).C * project.speaker(d).forma.ubicacion.z * m.x - _
                             project.plano(i).D * m.x

                            datcalc.x = datcalc.x / (project.plano(i).A * m.y + project.plano(i).B * m.x + project.plano(i).C * m.z)

                            datcalc.y = (m.y * (datcalc.x - project.speaker(d).forma.ubicacion.x)) / m.x + project.speaker(d).forma.ubicacion.y

                            datcalc.z = (m.z * (datcalc.x - project.speaker(d).forma.ubicacion.x)) / m.x + project.speaker(d).forma.ubicacion.z

                        End If

                        ' datcalc is only recomputed for authorized planes, but this test also
                        ' requires authorization, so a value left over from an earlier plane is
                        ' never used. Plane i's pertenece must also accept the point.
                        If project.plano(i).autorizado = True And project.plano(i).pertenece(datcalc) Then

                            ' Together, the two distance checks require the crossing to be nearer
                            ' to p than the speaker is, and nearer to the speaker than p is. For
                            ' example, with the speaker 10 m from p, a crossing 4 m from p and 6 m
                            ' from the speaker blocks it, while a crossing beyond p, 12 m from the
                            ' speaker, does not.
                            If Calculador.distancia_3d(datcalc, p) < Calculador.distancia_3d(project.speaker(d).forma.ubicacion, p) Then
                                If Calculador.distancia_3d(p, project.speaker(d).forma.ubicacion) > Calculador.distancia_3d(datcalc, project.speaker(d).forma.ubicacion) Then
                                    seleccionado(d) = True
                                End If
                            End If

                        End If

                    End If

                Next

            End If

        Next

        ' Any authorized speaker left unblocked makes the result False.
        toReturn = True

        For i = 1 To project.numeroDeSpeakers

            If seleccionado(i) = False And project.speaker(i).autorizado = True Then

                toReturn = False

            End If

        Next

        haySombraEnPunto = toReturn

    End Function

    ''' <summary>
    ''' Returns a level in dB at p1 for the current ancho_de_banda setting. It picks the band
    ''' frequencies, sums every authorized speaker's contribution per band, averages the band
    ''' magnitudes and converts that average to dB.
    ''' </summary>
    Private Function calcula_spl_en(ByVal p1 As punto3d, ByVal f1 As Double)

        Dim spl_con_fase As Double
        Dim bufferdeSpl_condos_o_uno() As Double
        Dim bufferNumerodeFrecuencia() As Integer
        Dim d As Integer
        Dim ultimaBanda As Integer
        Dim datpnt As New punto3d
        datpnt.x = p1.x
        datpnt.y = p1.y
        datpnt.z = p1.z
        Dim variable_para_spl As Double
        Dim spl As Double
        Dim componente_en_y As Double
        Dim componente_en_x As Double
        Dim buffer_de_compensacion_A() As Double
        Dim promedio As Double
        Dim spl_complejo_con_angulo As Double

        componente_en_y = 0.0#
        componente_en_x = 0.0#

        ' Band slots 0 to ultimaBanda are filled below; at most nine (0 to 8) are used.
        ReDim bufferdeSpl_condos_o_uno(10)

        ReDim bufferNumerodeFrecuencia(10)

        ReDim buffer_de_compensacion_A(8)

        ' One scale factor per band slot 0 to 8, applied to a band's magnitude only in the
        ' PONDERACION_A setting.
        buffer_de_compensacion_A(0) = 0.0107
        buffer_de_compensacion_A(1) = 0.048977
        buffer_de_compensacion_A(2) = 0.156675
        buffer_de_compensacion_A(3) = 0.37153
        buffer_de_compensacion_A(4) = 0.69183
        buffer_de_compensacion_A(5) = 1.0
        buffer_de_compensacion_A(6) = 1.1481
        buffer_de_compensacion_A(7) = 1.122
        buffer_de_compensacion_A(8) = 0.881


        variable_para_spl = 5.43
        ' d is the ISO band number of f1, and the octave settings take neighbouring ISO bands from
        ' it; for example, one octave uses d-1, d and d+1.
        d = get_numero_de_frecuencia_iso(f1)
        bufferdeSpl_condos_o_uno(0) = f1
        bufferNumerodeFrecuencia(0) = d
        ultimaBanda = 0

        ' Third octave uses f1 alone (one slot). One octave adds one band on each side (three
        ' slots), and two octaves adds two on each side (five slots). The Z and A settings ignore
        ' f1 and use nine fixed frequencies from 31 to 8000.
        If ancho_de_banda = ANCHO_BANDA_TERCIO_OCTAVA Then

            ultimaBanda = 0

        ElseIf ancho_de_banda = ANCHO_BANDA_UNA_OCTAVA Then

            ultimaBanda = 2
            bufferdeSpl_condos_o_uno(1) = get_frecuencia_iso(d - 1)
            bufferdeSpl_condos_o_uno(2) = get_frecuencia_iso(d + 1)
            bufferNumerodeFrecuencia(0) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(0))
            bufferNumerodeFrecuencia(1) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(1))
            bufferNumerodeFrecuencia(2) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(2))

        ElseIf ancho_de_banda = ANCHO_BANDA_DOS_OCTAVAS Then

            ultimaBanda = 4
            bufferdeSpl_condos_o_uno(1) = get_frecuencia_iso(d - 1)
            bufferdeSpl_condos_o_uno(2) = get_frecuencia_iso(d + 1)
            bufferdeSpl_condos_o_uno(3) = get_frecuencia_iso(d - 2)
            bufferdeSpl_condos_o_uno(4) = get_frecuencia_iso(d + 2)
            bufferNumerodeFrecuencia(0) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(0))
            bufferNumerodeFrecuencia(1) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(1))
            bufferNumerodeFrecuencia(2) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(2))
            bufferNumerodeFrecuencia(3) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(3))
            bufferNumerodeFrecuencia(4) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(4))

        ElseIf ancho_de_banda = ANCHO_BANDA_PONDERACION_Z Then

            ultimaBanda = 8
            bufferdeSpl_condos_o_uno(0) = 31.0#
            bufferdeSpl_condos_o_uno(1) = 63.0#
            bufferdeSpl_condos_o_uno(2) = 125.0#
            bufferdeSpl_condos_o_uno(3) = 250.0#
            bufferdeSpl_condos_o_uno(4) = 500.0#
            bufferdeSpl_condos_o_uno(5) = 1000.0#
            bufferdeSpl_condos_o_uno(6) = 2000.0#
            bufferdeSpl_condos_o_uno(7) = 4000.0#
            bufferdeSpl_condos_o_uno(8) = 8000.0#
            bufferNumerodeFrecuencia(0) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(0))
            bufferNumerodeFrecuencia(1) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(1))
            bufferNumerodeFrecuencia(2) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(2))
            bufferNumerodeFrecuencia(3) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(3))
            bufferNumerodeFrecuencia(4) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(4))
            bufferNumerodeFrecuencia(5) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(5))
            bufferNumerodeFrecuencia(6) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(6))
            bufferNumerodeFrecuencia(7) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(7))
            bufferNumerodeFrecuencia(8) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(8))

        ElseIf ancho_de_banda = ANCHO_BANDA_PONDERACION_A Then

            ultimaBanda = 8
            bufferdeSpl_condos_o_uno(0) = 31.0#
            bufferdeSpl_condos_o_uno(1) = 63.0#
            bufferdeSpl_condos_o_uno(2) = 125.0#
            bufferdeSpl_condos_o_uno(3) = 250.0#
            bufferdeSpl_condos_o_uno(4) = 500.0#
            bufferdeSpl_condos_o_uno(5) = 1000.0#
            bufferdeSpl_condos_o_uno(6) = 2000.0#
            bufferdeSpl_condos_o_uno(7) = 4000.0#
            bufferdeSpl_condos_o_uno(8) = 8000.0#
            bufferNumerodeFrecuencia(0) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(0))
            bufferNumerodeFrecuencia(1) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(1))
            bufferNumerodeFrecuencia(2) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(2))
            bufferNumerodeFrecuencia(3) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(3))
            bufferNumerodeFrecuencia(4) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(4))
            bufferNumerodeFrecuencia(5) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(5))
            bufferNumerodeFrecuencia(6) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(6))
            bufferNumerodeFrecuencia(7) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(7))
            bufferNumerodeFrecuencia(8) = get_numero_de_frecuencia_iso(bufferdeSpl_condos_o_uno(8))

        End If

        ' The outer loop runs per band and the inner one per speaker. Both components are zeroed
        ' at the end of each band so bands never mix.
        For i = 0 To ultimaBanda

            For j = 1 To project.numeroDeSpeakers

                f1 = bufferdeSpl_condos_o_uno(i)

                If project.speaker(j).autorizado = True Then

                    ' amplitud and angulo_de_fase are read right after this call for the same
                    ' point and band number, so the call must stay ahead of the sums.
                    project.speaker(j).calcula_spl_3d_rapido(datpnt, bufferNumerodeFrecuencia(i), fase_activada)

                    ' With phase on, each speaker adds a vector (amplitud·cos, amplitud·sin), so
                    ' out-of-phase speakers cancel; without phase, amplitudes are simply added.
                    ' For example, two speakers of amplitude 1 at phases 0 and π give magnitude 0
                    ' with phase and 2 without.
                    If fase_activada = True Then

                        componente_en_y = componente_en_y + project.speaker(j).amplitud * Math.Cos(project.speaker(j).angulo_de_fase)

                        componente_en_x = componente_en_x + project.speaker(j).amplitud * Math.Sin(project.speaker(j).angulo_de_fase)

                    Else

                        componente_en_y = componente_en_y + project.speaker(j).amplitud

                        componente_en_x = 0

                    End If

                    ' In evaluation mode, pointCounter grows by one per authorized speaker per
                    ' band, so one point with 4 speakers in a nine-band setting adds 36.
                    If modoEvaluacion = True Then
                        pointCounter += 1
                    End If

                End If

            Next

            ' With phase off, componente_en_x stays 0, so this is the absolute value of the plain
            ' amplitude sum.
            spl_complejo_con_angulo = Math.Sqrt(componente_en_x * componente_en_x + componente_en_y * componente_en_y)

            If ancho_de_banda = ANCHO_BANDA_PONDERACION_A Then

                spl_complejo_con_angulo = spl_complejo_con_angulo * buffer_de_compensacion_A(i)

            End If

            spl_con_fase = spl_con_fase + spl_complejo_con_angulo

            componente_en_y = 0
            componente_en_x = 0

        Next

        ' Both branches average the same way: the summed band magnitudes divided by the band
        ' count, ultimaBanda + 1.
        If ancho_de_banda = ANCHO_BANDA_PONDERACION_A Then

            promedio = spl_con_fase / (ultimaBanda + 1)

        Else

            promedio = spl_con_fase / (ultimaBanda + 1)

        End If

        ' The average is converted with 20·log10 when phase is on and with 10·log10 otherwise; for
        ' example, an average of 2 gives about 6.02 dB with phase and 3.01 dB without.
        If fase_activada = True Then

            spl = 20 * Math.Log10(promedio)

        Else

            spl = 10 * Math.Log10(promedio)

        End If

        ' Anything under 1 dB is reported as 0, including the negative infinity that Log10 returns
        ' for an average of 0.
        If spl < 1.0# Then

            calcula_spl_en = 0

        Else

            calcula_spl_en = spl

        End If

    End Function

    ''' <summary>
    ''' Computes and draws in one pass at the finer HD spacing, building a new mesh per plane
    ''' instead of using the plane's stored one. Nothing is saved to cuadriculas, and the elapsed
    ''' time goes to timeOfCalculus.
    ''' </summary>
    Private Sub genera_y_pinta_simulacion_hd()

        Dim sw As Stopwatch
        sw = Stopwatch.StartNew
        pointCounter = 0
        Dim cuadrilatero As New Cuadrilatero_de_malla
        Dim color As Color
        Dim indice_punto As Integer
        Dim Malla As New Malla_de_spl
        Dim p As New punto3d
        Dim spl As Double
        Dim r As Double
        Dim g As Double
        Dim b As Double
        Dim alpha As Double

        indice_punto = 0

        project.autorizacionDeCajas()
        project.autorizacionDeSuperficies()
        ' Generator constants are prepared, with the current phase flag, for each speaker whose
        ' estado is True before calcula_spl_en evaluates any point.
        For i = 1 To project.numeroDeSpeakers

            If project.speaker(i).estado = True Then
                project.speaker(i).calcula_constantes_para_generador(fase_activada)

            End If

        Next

        ' Alpha blending is enabled so that transparent planes below can use Color4 with an alpha
        ' value.
        GL.Enable(EnableCap.Blend)
        GL.BlendFunc(BlendingFactorSrc.SrcAlpha, BlendingFactorDest.OneMinusSrcAlpha)

        For d = 1 To project.numeroDePlanos

            If project.plano(d).autorizado = True Then

                Malla = New Malla_de_spl

                ' Mesh corners come from plane points 6, 4, 5 and 3, used as top-left, top-right,
                ' bottom-left and bottom-right.
                Malla.p_izquierdo_superior = project.plano(d).p(6)

                Malla.p_derecho_superior = project.plano(d).p(4)

                Malla.p_izquierdo_inferior = project.plano(d).p(5)

                Malla.p_derecho_inferior = project.plano(d).p(3)



                ' The mesh width uses the larger of the plane's two widths. For example, ancho1 =
                ' 8, ancho2 = 10 and an HD quad width of 0.25 give 40 points across, and L = 6
                ' gives 24 along. Math.Round rounds halves to even, so 2.5 becomes 2.
                Dim anchoMayor As Double

                anchoMayor = project.plano(d).ancho2

                If project.plano(d).ancho1 > project.plano(d).ancho2 Then

                    anchoMayor = project.plano(d).ancho1

                End If

                Dim nPuntosx As Integer = CType(Math.Round(anchoMayor / Config.Ancho_de_cuadrilatero_HD), Integer)

                Dim nPuntosy As Integer = CType(Math.Round(project.plano(d).L / Config.Ancho_de_cuadrilatero_HD), Integer)

                ' The resolution must be set before actualiza_malla builds the quads read in the
                ' loop below.
                Malla.cambia_resolucion(nPuntosx, nPuntosy)

                Malla.actualiza_malla()


                For i = 1 To Malla.numero_de_x - 1

                    For j = 1 To Malla.numero_de_y - 1

                        indice_punto += 1
                        p = Malla.cuadrilatero(i, j).punto_central
                        spl = calcula_spl_en(p, frecuencia_f1)

                        color = Colores_de_spl.get_color_from_spl(spl)

                        ' On transparent planes, the colour bytes are scaled to 0..1 and alpha is
                        ' transparencyRatio_forAudiences read as a percentage; for example, 40
                        ' gives alpha 0.4. Opaque planes use the colour as it is.
                        If project.plano(d).isTransparente = True Then

                            r = ((color.R) / 255)

                            g = ((color.G) / 255)

                            b = ((color.B) / 255)

                            alpha = Config.transparencyRatio_forAudiences / 100

                            GL.Color4(r, g, b, alpha)

                        Else
                            GL.Color3(color)


                        End If


                        ' Each quad gets its own Begin/End polygon, drawn right after its level is
                        ' computed.
                        GL.Begin(PrimitiveType.Polygon)

                        For o = 1 To 4

                            cuadrilatero.p(o).x = Malla.cuadrilatero(i, j).p(o).x

                            cuadrilatero.p(o).y = Malla.cuadrilatero(i, j).p(o).z

                            cuadrilatero.p(o).z = -Malla.cuadrilatero(i, j).p(o).y

                            GL.Vertex3(cuadrilatero.p(o).x, cuadrilatero.p(o).y, cuadrilatero.p(o).z)

                        Next

                        GL.End()


                    Next

                Next

            End If

        Next
        ' The recorded time includes drawing as well as calculation.
        timeOfCalculus = sw.ElapsedMilliseconds

    End Sub

    ''' <summary>
    ''' Draws every authorized plane's stored mesh using the colour indices left in cuadriculas; no
    ''' levels are computed here. cuadriculas(d) must already exist for each plane authorized now,
    ''' otherwise indexing it fails.
    ''' </summary>
    Public Sub pinta_spl_en_audiencias()

        Dim indice_punto As Integer
        Dim color As Color
        Dim cuadrilatero As New Cuadrilatero_de_malla
        Dim Malla As Malla_de_spl
        Dim p As New punto3d
        Dim pinta_candados As Boolean
        Dim r As Double
        Dim g As Double
        Dim b As Double
        Dim alpha As Double

        indice_punto = 0

        If Config.Ancho_de_cuadrilatero < 1 Then
            pinta_candados = True
        Else
            pinta_candados = False
        End If

        Malla = New Malla_de_spl
        project.autorizacionDeSuperficies()


        GL.Enable(EnableCap.Blend)
        GL.BlendFunc(BlendingFactorSrc.SrcAlpha, BlendingFactorDest.OneMinusSrcAlpha)

        For d = 1 To project.numeroDePlanos


            If project.plano(d).autorizado = True Then

                Malla = project.plano(d).malla


                ' All cells of one plane go into a single Quads batch, with four vertices per cell
                ' and one colour call before each cell.
                GL.Begin(PrimitiveType.Quads)

                For i = 1 To Malla.numero_de_x - 1

                    For j = 1 To Malla.numero_de_y - 1

                        indice_punto += 1
                        ' Index (i, j) matches quad (i, j) filled by Calcula_campo_sonoro from the
                        ' same mesh, so the mesh resolution must not change between the two calls.
                        color = Colores_de_spl.get_color_from_indice_de_color(cuadriculas(d)(i, j))

                        If project.plano(d).isTransparente = True Then

                            r = ((color.R) / 255)

                            g = ((color.G) / 255)

                            b = ((color.B) / 255)

                            alpha = Config.transparencyRatio_forAudiences / 100

                            GL.Color4(r, g, b, alpha)

                        Else
                            GL.Color3(color)


                        End If

                        For o = 1 To 4

                            cuadrilatero.p(o).x = Malla.cuadrilatero(i, j).p(o).x

                            cuadrilatero.p(o).y = Malla.cuadrilatero(i, j).p(o).z

                            cuadrilatero.p(o).z = -Malla.cuadrilatero(i, j).p(o).y

                            GL.Vertex3(cuadrilatero.p(o).x, cuadrilatero.p(o).y, cuadrilatero.p(o).z)

                        Next

                    Next

                Next
                GL.End()

            End If

        Next

    End Sub

    ''' <summary>
    ''' Evaluates calcula_spl_en at the centre of every quad on every authorized plane and stores
    ''' the resulting colour index in cuadriculas, which pinta_spl_en_audiencias then draws. In
    ''' sphere mode it also runs calculaEsfera, and the total time goes to timeOfCalculus.
    ''' </summary>
    Public Sub Calcula_campo_sonoro()

        Dim sw As Stopwatch
        sw = Stopwatch.StartNew
        ' pointCounter is reset here and increased inside calcula_spl_en while modoEvaluacion is
        ' on.
        pointCounter = 0
        Dim cuadrilatero As New Cuadrilatero_de_malla
        Dim indice_punto As Integer
        Dim Malla As New Malla_de_spl
        Dim p As New punto3d
        Dim spl As Double

        indice_punto = 0

        project.autorizacionDeCajas()
        project.autorizacionDeSuperficies()
        For i = 1 To project.numeroDeSpeakers

            If project.speaker(i).estado = True Then

                project.speaker(i).calcula_constantes_para_generador(fase_activada)

            End If

        Next

        For I_plano = 1 To project.numeroDePlanos

            If project.plano(I_plano).autorizado = True Then

                Malla = project.plano(I_plano).malla

                Dim N As Integer

                ' The grid is reallocated on every run, discarding old indices, and sized to the
                ' plane's current mesh so resolution changes are picked up. Bounds of
                ' 0..numero_de_x by 0..numero_de_y cover the cells 1 to numero-1 that are used.
                ReDim cuadriculas(I_plano)(Malla.numero_de_x, Malla.numero_de_y)

                For N = 1 To Malla.numero_de_x - 1

                    For o = 1 To Malla.numero_de_y - 1

                        indice_punto += 1


                        p = Malla.cuadrilatero(N, o).punto_central
                        spl = calcula_spl_en(p, frecuencia_f1)

                        cuadriculas(I_plano)(N, o) = Colores_de_spl.get_indice_de_color_from_spl(spl)

                    Next

                Next

            End If

        Next
        If modo_de_trabajo = MODO_ESFERA Then
            calculaEsfera()
        End If

        timeOfCalculus = sw.ElapsedMilliseconds

    End Sub

    ''' <summary>
    ''' Shows a "Solo" label 150 px left of the right edge while the project's solo is active.
    ''' </summary>
    Private Sub dibuja_Informacion_if_solo()

        If project.soloactivado() Then

            dibujaTextoEnCoordenadas2d("Solo", Me.Width - 150, 10, 30)

        End If

    End Sub

End Class
