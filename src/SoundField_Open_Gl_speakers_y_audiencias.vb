Imports OpenTK.Graphics.OpenGL

Partial Public Class SoundField_Open_Gl
    Inherits OpenTK.GLControl

    ' referencia a clases principales:
    ' control de la aplicacion:

    ' configuraciones de la pantalla:
    ' esto va aser accedido por varios
    ' metodos del control.

    ' variables para almacenar informacion de estados

    '
    ' constantes - modo de trabajo del control
    '

    ''' <summary>
    ''' Pone en pantalla el dibujo de autocad
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub dibujaDibujo()

        ' alpha para poder ver las lineas:
        GL.Enable(EnableCap.Blend)
        ' Blending makes the mesh alpha below take effect. It is not disabled on the way out, so
        ' whatever is drawn after this method in the frame is blended too.
        GL.BlendFunc(BlendingFactorSrc.SrcAlpha, BlendingFactorDest.OneMinusSrcAlpha)

        GL.Color3(Color.Black)
        GL.LineWidth(0.8)
        Dim p1, p2, d As punto3d
        Dim i As Integer

        ' creamos los puntos a utilizar:
        p1 = New punto3d
        p2 = New punto3d
        d = New punto3d  'este es para dibujar los mesh


        ' solo dibujo si el usuario me da autorizacion.
        If project.dibujo.isOn Then

            ' el dibujo lo voy a dibujar usando lineas:
            GL.Begin(PrimitiveType.Lines)

            For i = 1 To project.dibujo.numero_de_lineas
                ' trasnformaciones + proyecciones:
                p1 = punto3d_a_orientacion_open_gl(project.dibujo.linea(i).p1)
                p2 = punto3d_a_orientacion_open_gl(project.dibujo.linea(i).p2)

                GL.Vertex3(p1.x, p1.y, p1.z)
                GL.Vertex3(p2.x, p2.y, p2.z)

            Next

            GL.End() ' del begin

        End If ' estado de el dibujo

        '
        ' ahora dibujo los mesh:
        '
        If project.dibujo.mesh.isOn Then

            Dim r, g, b, trans As Double


            ' "/" is floating division in VB, so 255 maps to 1.0, whereas "\" would truncate every
            ' channel to 0 or 1.
            r = coloresUI.colorFacesWirerame.R / 255
            g = coloresUI.colorFacesWirerame.G / 255
            b = coloresUI.colorFacesWirerame.B / 255
            ' This value feeds alpha directly, so 40 gives 0.4. Under this blend function 100 is
            ' opaque and 0 is invisible.
            trans = project.dibujo.mesh.getTransparencia / 100

            GL.Color4(r, g, b, trans)

            ' With own colours each triangle gets its tr(i) colour, and otherwise all of them use
            ' colorFacesWirerame set above. Alpha is the same mesh-wide value either way.
            If project.dibujo.mesh.isShowingFaceOwnColor Then


                GL.Begin(PrimitiveType.Triangles)
                For i = 1 To project.dibujo.mesh.numeroDeTriangulos

                    r = project.dibujo.mesh.tr(i).r / 255
                    g = project.dibujo.mesh.tr(i).g / 255
                    b = project.dibujo.mesh.tr(i).b / 255
                    trans = project.dibujo.mesh.getTransparencia / 100

                    GL.Color4(r, g, b, trans)

                    p1 = punto3d_a_orientacion_open_gl(project.dibujo.mesh.tr(i).p(1))
                    p2 = punto3d_a_orientacion_open_gl(project.dibujo.mesh.tr(i).p(2))
                    d = punto3d_a_orientacion_open_gl(project.dibujo.mesh.tr(i).p(3))

                    GL.Vertex3(p1.x, p1.y, p1.z)
                    GL.Vertex3(p2.x, p2.y, p2.z)
                    GL.Vertex3(d.x, d.y, d.z)

                Next
                GL.End()
            Else

                ' trasnformaciones + proyecciones:

                GL.Begin(PrimitiveType.Triangles)
                For i = 1 To project.dibujo.mesh.numeroDeTriangulos

                    p1 = punto3d_a_orientacion_open_gl(project.dibujo.mesh.tr(i).p(1))
                    p2 = punto3d_a_orientacion_open_gl(project.dibujo.mesh.tr(i).p(2))
                    d = punto3d_a_orientacion_open_gl(project.dibujo.mesh.tr(i).p(3))


                    GL.Vertex3(p1.x, p1.y, p1.z)
                    GL.Vertex3(p2.x, p2.y, p2.z)
                    GL.Vertex3(d.x, d.y, d.z)


                Next
                GL.End()
            End If

        End If


    End Sub
    '
    Private Sub dibuja_audiencias()
        '
        Dim i, contador As Integer
        ' modos especiales de dibujo los voy a necesitar:
        Dim colorCentro As Color


        ' las audiencias funcionan con planos.
        For i = 1 To project.numeroDePlanos
            ' Planes are drawn only when estado is set and their layer is on.
            If project.plano(i).estado And project.layer(project.plano(i).getLayer).isOn Then

                '
                ' orejas de la audiencia:
                '
                ' negras
                ' tamano grueso // audiencia width 2
                GL.Color3(d_255(152), d_255(251), d_255(152))
                GL.Color3(0, 0, 0)
                ' lo dibujo de una vez:
                GL.LineWidth(2)
                ' LineLoop joins the vertices in the order given and closes back to the first, so
                ' the order 5, 3, 4, 6 sets the outline shape. The fill below reuses that order.
                GL.Begin(PrimitiveType.LineLoop)
                'p0 a p4
                contador = 5
                ' Project coordinates go to GL as (x, z, -y), so a point (1, 2, 3) is sent as (1,
                ' 3, -2). Every vertex in this method uses the same mapping, which keeps the
                ' outline, front, centre line and fill aligned.
                GL.Vertex3(project.plano(i).p(contador).x, project.plano(i).p(contador).z, -project.plano(i).p(contador).y)
                'p0 a p3
                contador = 3
                GL.Vertex3(project.plano(i).p(contador).x, project.plano(i).p(contador).z, -project.plano(i).p(contador).y)

                'p1 a p2
                contador = 4
                GL.Vertex3(project.plano(i).p(contador).x, project.plano(i).p(contador).z, -project.plano(i).p(contador).y)
                'p2 a p5
                contador = 6
                GL.Vertex3(project.plano(i).p(contador).x, project.plano(i).p(contador).z, -project.plano(i).p(contador).y)

                ' termino:
                GL.End()
                '
                ' frente de la audiencia:
                '
                'rojo:
                GL.Color3(Color.Red)
                ' width 4
                GL.LineWidth(4)

                ' las baritas de arriba:
                ' side AGUAS!!
                GL.Begin(PrimitiveType.LineLoop)

                'p4 a p7
                contador = 7
                GL.Vertex3(project.plano(i).p(contador).x, project.plano(i).p(contador).z, -project.plano(i).p(contador).y)
                'p5 a p8
                contador = 8
                GL.Vertex3(project.plano(i).p(contador).x, project.plano(i).p(contador).z, -project.plano(i).p(contador).y)

                ' fin:
                GL.End()


                ' pongo la linea del centro de la audiencia
                GL.Begin(PrimitiveType.LineLoop)

                'p5 a p8
                contador = 9
                GL.Vertex3(project.plano(i).p(contador).x, project.plano(i).p(contador).z, -project.plano(i).p(contador).y)
                'p6 a p9
                contador = 10
                GL.Vertex3(project.plano(i).p(contador).x, project.plano(i).p(contador).z, -project.plano(i).p(contador).y)

                ' fin:
                GL.End()


                'pongo centro de la audiencia

                ' revisamos si debe ser coloreada la audiencia en el momento.
                If Not auto_paint And Not modo_hd Then
                    ' The fill is skipped whenever auto_paint or modo_hd is on, when colouring is
                    ' off, and in speaker selection and shadow modes.
                    If Config.audienciasColoreadas <> Config.AUDIENCES_OFF_COLOR_OPTION Then

                        ' verificamos las condiciones de coloreadas.
                        If modo_de_trabajo = MODO_SELECCIONA_SPEAKER Then
                            ' no hay que pintar esto.
                        ElseIf modo_de_trabajo = MODO_SOMBRAS Then
                            ' no se pinta nada en MODO_SOMBRAS.
                        Else ' ok. modo normal

                            ' Otherwise each plane's own colorR, colorG, colorB is used.
                            ' Color.FromArgb throws ArgumentException if any of them is outside
                            ' 0..255.
                            If Config.audienciasColoreadas = Config.AUDIENCES_GENERAL_COLOR_OPTION Then

                                GL.Color3(Colores.audienciasColorPorDefecto)
                            Else

                                '  / / / / / / / / / / / / / / / / / / / / / / Color
                                colorCentro = Color.FromArgb(project.plano(i).colorR, project.plano(i).colorG, project.plano(i).colorB)
                                GL.Color3(colorCentro)

                            End If

                            If Not project.plano(i).isTransparente Then
                                ' The fill uses the same four points as the black outline.
                                ' GL_POLYGON is only defined for convex, planar outlines.
                                ' Transparent planes keep only their outline.
                                GL.Begin(OpenTK.Graphics.OpenGL.PrimitiveType.Polygon)
                                'p4 a p7
                                contador = 5
                                GL.Vertex3(project.plano(i).p(contador).x, project.plano(i).p(contador).z, -project.plano(i).p(contador).y)
                                'p0 a p3
                                contador = 3
                                GL.Vertex3(project.plano(i).p(contador).x, project.plano(i).p(contador).z, -project.plano(i).p(contador).y)

                                'p1 a p2
                                contador = 4
                                GL.Vertex3(project.plano(i).p(contador).x, project.plano(i).p(contador).z, -project.plano(i).p(contador).y)
                                'p2 a p5
                                contador = 6
                                GL.Vertex3(project.plano(i).p(contador).x, project.plano(i).p(contador).z, -project.plano(i).p(contador).y)
                                GL.End()
                            End If
                        End If
                    End If
                End If ' fin de check de modo hd o auto paint
            End If
        Next
        '
        GL.LineWidth(1)
        '
    End Sub
    '
    ''' <summary>
    ''' Pone la malla guia de seis metros para el usuario
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub dibuja_grilla()
        '
        If Config.grilla_encendida = False Then
            Exit Sub ' si la grilla esta apagada me salgo del metodo.
        End If

        ' El color es azul claro
        GL.Color3(d_255(176), d_255(226), d_255(255))

        ' La dibujo en xz van a ser dos que me sirven para el plano "PLANTA"
        GL.Begin(OpenTK.Graphics.OpenGL.PrimitiveType.Quads)


        ' x
        GL.Vertex3(-50, 0, -50)
        GL.Vertex3(-50, 0, 50)
        GL.Vertex3(50, 0, 50)
        GL.Vertex3(50, 0, -50)

        GL.End()

        '
        ' dibujamos la malla que esta arriba de la guia:
        '
        Dim mallaN As ImagenAntigua
        mallaN = New ImagenAntigua()

        ' declaraciones de variables:
        Dim h, d As Double
        Dim cont As Integer
        cont = 0
        h = 50
        d = 10
        Dim i As Double


        ' With h = 50 and d = 10 each loop gives 0, ±10 … ±50, which is six lines. The 0 line
        ' comes from both loops, so cont ends at 24 and the centre lines are drawn twice.
        ' mallaN.linea must hold indices 1 to cont.
        For i = 0 To h Step d
            cont = cont + 1
            mallaN.linea(cont).vertice1.x = i
            mallaN.linea(cont).vertice1.y = -h
            mallaN.linea(cont).vertice1.z = 0

            mallaN.linea(cont).vertice2.x = i
            mallaN.linea(cont).vertice2.y = h
            mallaN.linea(cont).vertice2.z = 0
        Next
        For i = 0 To -h Step -d
            cont = cont + 1
            mallaN.linea(cont).vertice1.x = i
            mallaN.linea(cont).vertice1.y = -h
            mallaN.linea(cont).vertice1.z = 0

            mallaN.linea(cont).vertice2.x = i
            mallaN.linea(cont).vertice2.y = h
            mallaN.linea(cont).vertice2.z = 0
        Next

        ' Horizontales
        For i = 0 To h Step d
            cont = cont + 1
            mallaN.linea(cont).vertice1.x = -h
            mallaN.linea(cont).vertice1.y = i
            mallaN.linea(cont).vertice1.z = 0

            mallaN.linea(cont).vertice2.x = h
            mallaN.linea(cont).vertice2.y = i
            mallaN.linea(cont).vertice2.z = 0
        Next
        For i = 0 To -h Step -d
            cont = cont + 1
            mallaN.linea(cont).vertice1.x = -h
            mallaN.linea(cont).vertice1.y = i
            mallaN.linea(cont).vertice1.z = 0

            mallaN.linea(cont).vertice2.x = h
            mallaN.linea(cont).vertice2.y = i
            mallaN.linea(cont).vertice2.z = 0
        Next
        mallaN.numero_de_lineas = cont
        '
        ' dibujamos la malla N:
        '
        Dim t1 As New punto3d
        Dim t2 As New punto3d
        Dim n As Integer
        ' el color:

        ' color gris para la malla guia // width 2
        GL.Color3(Color.Gray)
        GL.LineWidth(2)

        ' con lineas:

        For n = 1 To mallaN.numero_de_lineas
            ' LineWidth has to be set before Begin, because OpenGL rejects it between Begin and
            ' End. Color and Vertex calls are allowed there.
            GL.Begin(PrimitiveType.Lines)

            ' trasnformaciones + proyecciones:
            t1 = punto3d_a_orientacion_open_gl(mallaN.linea(n).vertice1)
            t2 = punto3d_a_orientacion_open_gl(mallaN.linea(n).vertice2)
            ' Whatever height the transform gave is dropped. Every line is set to 0.001, just
            ' above the 100 × 100 quad at y = 0, so the lines do not share its plane.
            t1.y = 0.001
            t2.y = 0.001

            GL.Vertex3(t1.x, t1.y, t1.z)
            GL.Vertex3(t2.x, t2.y, t2.z)
            GL.End() ' del begin

        Next

    End Sub
    '
    ' delegados
    '
    ''' <summary>
    ''' dibuja un speaker con las tapas de las caras pintadas.
    ''' </summary>
    ''' <param name="cont_speaker">numero de speaker que quieres pintar.</param>
    ''' <remarks></remarks>
    Private Sub dibujaUnSpeakerCARAS2(cont_speaker As Integer, col As Color)
        '
        Dim actual As MeshDeSpeaker
        Dim p1 As New punto3d ' punto temporales
        '
        GL.Color3(col)
        '
        If modo_de_trabajo = MODO_SELECCIONA_SPEAKER And cont_speaker = nDeSpeakerMasCercanoSeleccionando Then
            ' In speaker selection mode the nearest speaker is drawn in the selecting colour,
            ' whatever col was passed.
            GL.Color3(Colores.colorDeFacesSpeaker_SELECCIONANDO)
        End If
        actual = project.speaker(cont_speaker).forma.dibujo
        '
        GL.Begin(PrimitiveType.Triangles)
        Dim actualVertice As Integer
        ' hechos ya con lineas y triangulos
        For actualVertice = 1 To project.speaker(cont_speaker).forma.dibujo.numeroDeTriangulos
            ' traslación y proyección del speaker
            p1 = punto3d_a_orientacion_open_gl(project.speaker(cont_speaker).forma.dibujo.tr(actualVertice).p(1))
            GL.Vertex3(p1.x, p1.y, p1.z)
            p1 = punto3d_a_orientacion_open_gl(project.speaker(cont_speaker).forma.dibujo.tr(actualVertice).p(2))
            GL.Vertex3(p1.x, p1.y, p1.z)
            p1 = punto3d_a_orientacion_open_gl(project.speaker(cont_speaker).forma.dibujo.tr(actualVertice).p(3))
            GL.Vertex3(p1.x, p1.y, p1.z)

        Next

        GL.End()
    End Sub
    Private Sub dibujaUnSpeakerCARAS(cont_speaker As Integer, col As Color)
        Dim actualVertice, actualCara As Integer
        Dim p1 As New punto3d ' punto temporales
        '
        GL.Color3(col)
        '
        If modo_de_trabajo = MODO_SELECCIONA_SPEAKER And cont_speaker = nDeSpeakerMasCercanoSeleccionando Then
            GL.Color3(Colores.colorDeFacesSpeaker_SELECCIONANDO)
        End If
        ' hechos ya con lineas y triangulos
        For actualCara = 1 To project.speaker(cont_speaker).forma.numero_de_caras
            ' One polygon per face, so each face must be convex and planar for GL_POLYGON to fill
            ' it correctly.
            GL.Begin(PrimitiveType.Polygon)
            ' recuerda polygon para mayor numero de vertices
            For actualVertice = 1 To project.speaker(cont_speaker).forma.cara(actualCara).numero_de_vertices

                ' traslación y proyección del speaker
                p1 = punto3d_a_orientacion_open_gl(project.speaker(cont_speaker).forma.cara(actualCara).p(actualVertice))
                GL.Vertex3(p1.x, p1.y, p1.z)
            Next
            GL.End()
            '
        Next


    End Sub
    '
    Public Sub calculaEsfera()
        Dim i As Integer

        Dim n, vectorReflejado As punto3d

        n = New punto3d
        vectorReflejado = New punto3d


        Dim spl As Double

        For i = 1 To esfera.numeroDeTriangulos Step 1

            'tomamos el vector base.
            n = punto3d_a_orientacion_open_gl(esfera.triangulo(i).v1)
            'reflejamos sobre el eje de las x
            vectorReflejado.x = n.x
            vectorReflejado.y = n.y
            vectorReflejado.z = n.z
            ' Negating both y and z is a half-turn about the x axis, not a mirror, so handedness
            ' is kept: (1, 2, 3) becomes (1, -2, -3).
            n.x = vectorReflejado.x
            n.y = -vectorReflejado.y
            n.z = -vectorReflejado.z

            ' Only v1 is sampled, so the whole triangle takes the level at its first corner. The
            ' level is taken at frecuencia_f1, so after changing it, or the speakers, this method
            ' must run again before the sphere shows new colours.
            spl = calcula_spl_en(n, frecuencia_f1)
            '
            esfera.colores(i) = Colores_de_spl.get_color_from_spl(spl)


        Next


    End Sub
    '
    Private Sub dibuja_MODO_ESFERA()
        '
        Dim n As punto3d
        n = New punto3d
        GL.Color3(Color.Red)

        ' punto
        Dim ptoCentral, v1, v2 As punto3d
        ptoCentral = New punto3d
        v1 = New punto3d
        v2 = New punto3d
        ptoCentral.setXYZ(0, 0, 0)
        v1.setXYZ(0, 1, 0)
        v2.setXYZ(0, 0, 1)
        '
        Dim i As Integer

        ' Colours come only from esfera.colores as filled by calculaEsfera. Vertices go out as
        ' stored, without punto3d_a_orientacion_open_gl, unlike the sampling point in
        ' calculaEsfera.
        For i = 1 To esfera.numeroDeTriangulos Step 1

            'tomamos el vector base.
            GL.Color3(esfera.colores(i))
            GL.Begin(PrimitiveType.Triangles)

            n = esfera.triangulo(i).v1
            GL.Vertex3(n.x, n.y, n.z)
            n = esfera.triangulo(i).v2
            GL.Vertex3(n.x, n.y, n.z)
            n = esfera.triangulo(i).v3
            GL.Vertex3(n.x, n.y, n.z)
            GL.End()


        Next

    End Sub
    '
    ''' <summary>
    ''' Permite mostrar el vector laser que apunta al centro.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub dibuja_laser_cajas()
        ' los vectores los voy a dibujar todos.
        Dim choques_plano_interseccion, interseccion_valida() As Boolean
        Dim distanciaActual As Double
        ' estos son para dibujar el vector:
        ' vector que se va a dibujar:
        Dim piv, piv_transformando As New punto3d
        Dim interseccionActual, interseccionMinima As New punto3d

        choques_plano_interseccion = False


        ' ReDim gives indices 0 to numeroDePlanos, and planes are numbered from 1, so slot 0 is
        ' never used. With no planes nothing can be hit, and every authorised speaker gets the
        ' plain 500-long line.
        ReDim interseccion_valida(project.numeroDePlanos)

        Dim largoVectorLaser As Double
        ' Length factor for the beam when nothing is hit. The line ends 500 units out when
        ' p_vector_laser has unit length, and a longer vector stretches it by the same factor.
        largoVectorLaser = 500


        ' Start value for the nearest-hit search, so a hit farther than 10,000,000 units from its
        ' speaker is never chosen. It is set back to the same value for each speaker below.
        distanciaActual = 10000000

        ' Both run before any autorizado flag is read below.
        project.autorizacionDeSuperficies()
        project.autorizacionDeCajas()

        Dim vectoresPorDibujar(project.numeroDePlanos) As punto3d
        Dim x, y As Integer ' variable para controlar el bucle
        Dim speaker_Actual_transformar As punto3d
        Dim nPlanoMasCercano As Integer

        For x = 1 To project.numeroDePlanos
            vectoresPorDibujar(x) = New punto3d
        Next
        speaker_Actual_transformar = New punto3d
        For x = 1 To project.numeroDeSpeakers
            If project.speaker(x).autorizado Then

                ' ME aseguro de que las dos caras del vector apunten a los planos.
                piv = project.speaker(x).forma.p_vector_laser

                For y = 1 To project.numeroDePlanos
                    If project.plano(y).autorizado Then

                        ' An x component closer to zero than 1e-10 is replaced by 1e-5 so the
                        ' divisions by piv.x further down stay finite. The beam direction shifts
                        ' by that tiny amount.
                        If piv.x = 0 Or Math.Abs(piv.x) < 0.0000000001 Then

                            piv.x = 0.00001
                        End If

                        If piv.x = 0 Or Math.Abs(piv.x) < 0.0000000001 Then
                            interseccionActual.y = project.plano(y).B * piv.x * project.speaker(x).forma.ubicacion.y +
                                       project.plano(y).C * piv.z * project.speaker(x).forma.ubicacion.y -
                                       project.plano(y).B * project.speaker(x).forma.ubicacion.x * piv.y -
                                       project.plano(y).C * project.speaker(x).forma.ubicacion.z * piv.y -
                                       project.plano(y).D * piv.y
                            interseccionActual.y = interseccionActual.y /
                                (project.plano(y).A * piv.y + project.plano(y).B * piv.x + project.plano(y).C * piv.z)

                            interseccionActual.x = piv.x * (interseccionActual.y - project.speaker(x).forma.ubicacion.y) / piv.y + project.speaker(x).forma.ubicacion.x
                            interseccionActual.z = piv.z * (interseccionActual.y - project.speaker(x).forma.ubicacion.y) / piv.y + project.speaker(x).forma.ubicacion.z
                        Else
                            ' Solves the x where the beam from ubicacion along piv meets plano(y),
                            ' using the A, B, C, D coefficients as combined here. The y and z then
                            ' follow from the beam's slope over x. This branch divides by piv.x,
                            ' which the nudge above keeps away from zero.
                            interseccionActual.x = project.plano(y).A * piv.y * project.speaker(x).forma.ubicacion.x +
                                       project.plano(y).C * piv.z * project.speaker(x).forma.ubicacion.x -
                                       project.plano(y).A * project.speaker(x).forma.ubicacion.y * piv.x -
                                       project.plano(y).C * project.speaker(x).forma.ubicacion.z * piv.x -
                                       project.plano(y).D * piv.x
                            ' When the beam runs parallel to the plane this denominator is zero.
                            ' Double division then gives Infinity or NaN, not an exception.
                            interseccionActual.x = interseccionActual.x /
                                (project.plano(y).A * piv.y + project.plano(y).B * piv.x + project.plano(y).C * piv.z)

                            interseccionActual.y = piv.y * (interseccionActual.x - project.speaker(x).forma.ubicacion.x) / piv.x + project.speaker(x).forma.ubicacion.y
                            interseccionActual.z = piv.z * (interseccionActual.x - project.speaker(x).forma.ubicacion.x) / piv.x + project.speaker(x).forma.ubicacion.z
                        End If

                        speaker_Actual_transformar.x = project.speaker(x).forma.getUbicacionX() + piv.x
                        speaker_Actual_transformar.y = project.speaker(x).forma.getUbicacionY() + piv.y
                        speaker_Actual_transformar.z = project.speaker(x).forma.getUbicacionZ() + piv.z


                        ' The hit I = S + t·piv counts only when it is nearer to the point one piv
                        ' step ahead than to the speaker, which holds for t > 0.5. With a unit
                        ' piv, a plane 2 ahead is kept, while one 0.3 ahead or any plane behind is
                        ' skipped.
                        If Calculador.distancia_3d(project.speaker(x).forma.ubicacion, interseccionActual) > Calculador.distancia_3d(speaker_Actual_transformar, interseccionActual) Then
                            ' esto es para saber si el punto pertenece
                            ' al plano
                            If project.plano(y).pertenece(interseccionActual) Then
                                choques_plano_interseccion = True


                                vectoresPorDibujar(y).x = interseccionActual.x
                                vectoresPorDibujar(y).y = interseccionActual.y
                                vectoresPorDibujar(y).z = interseccionActual.z

                                interseccion_valida(y) = True
                            End If

                        End If

                    End If ' de si la interseccion es valida.

                Next ' del for de los planos

                '
                ' obtenemos la menor intesereccion de este speaker con todos los planos.
                '

                For y = 1 To project.numeroDePlanos
                    If interseccion_valida(y) Then

                        ' Picks the nearest kept hit. Because the test is a strict "<", a tie
                        ' keeps the lower-numbered plane.
                        If Calculador.distancia_3d(project.speaker(x).forma.ubicacion, vectoresPorDibujar(y)) < distanciaActual Then

                            distanciaActual = Calculador.distancia_3d(project.speaker(x).forma.ubicacion, vectoresPorDibujar(y))
                            interseccionMinima.x = vectoresPorDibujar(y).x
                            interseccionMinima.y = vectoresPorDibujar(y).y
                            interseccionMinima.z = vectoresPorDibujar(y).z
                            nPlanoMasCercano = y
                        End If

                    End If ' debe iniciar en true la interseccion
                Next

                ' con estos puntos se mueve el speaker virtual


                If choques_plano_interseccion Then

                    '
                    ' aqui hay que ver si esto solo va a ser usado como una mejora dinamica del vector
                    ' laser ( en tiempo real al usarlo ver el choque con los planos ) o tambien sirve
                    ' como permanente (que tambien se vean en el futuro los choques en base al Path del vector de uso actual)
                    '
                    '

                    interseccionMinima = punto3d_a_orientacion_open_gl(interseccionMinima)
                    ' * * * * * * * * * * * * * * * * * * * * * * * * * 
                    ' * * * * * * * * * * * * * * * * * * * * * * * * * 
                    ' * * * * * * * * * * * * * * * * * * * * * * * * * 
                    piv_transformando = punto3d_a_orientacion_open_gl(project.speaker(x).forma.ubicacion)
                    ' utilizamos esto para medir el angulo del vector que se va a dibujar
                    ' * * * * * * * * * * * * * * * * * * * * * * * * * 
                    ' * * * * * * * * * * * * * * * * * * * * * * * * * 
                    ' * * * * * * * * * * * * * * * * * * * * * * * * * 
                    '


                    GL.Color3(Color.Black)
                    ' For a hit, draw a 2-wide line from the speaker to the hit plus a red cross
                    ' on it. A LineLoop of two vertices draws just the one segment between them.
                    GL.LineWidth(2)

                    ' linea oscura
                    GL.Begin(OpenTK.Graphics.OpenGL.PrimitiveType.LineLoop)
                    GL.Vertex3(interseccionMinima.x, interseccionMinima.y, interseccionMinima.z)
                    GL.Vertex3(piv_transformando.x, piv_transformando.y, piv_transformando.z)


                    GL.End()
                    GL.Color3(Color.Red)
                    GL.LineWidth(4)

                    ' cruz barra X
                    Dim escala As Double
                    ' Each red bar reaches 0.1 either side of the hit, so the cross is 0.2 across
                    ' along GL x and along GL z.
                    escala = 0.1
                    GL.Begin(OpenTK.Graphics.OpenGL.PrimitiveType.LineLoop)
                    GL.Vertex3(interseccionMinima.x + escala, interseccionMinima.y, interseccionMinima.z)
                    GL.Vertex3(interseccionMinima.x - escala, interseccionMinima.y, interseccionMinima.z)
                    GL.End()


                    ' cruz barra Z

                    GL.Begin(OpenTK.Graphics.OpenGL.PrimitiveType.LineLoop)
                    GL.Vertex3(interseccionMinima.x, interseccionMinima.y, interseccionMinima.z + escala)
                    GL.Vertex3(interseccionMinima.x, interseccionMinima.y, interseccionMinima.z - escala)
                    GL.End()

                Else


                    ' vamos a mover el primer punto del vector laser:
                    piv_transformando.x = project.speaker(x).forma.ubicacion.x
                    piv_transformando.y = project.speaker(x).forma.ubicacion.y
                    piv_transformando.z = project.speaker(x).forma.ubicacion.z

                    ' reasignamos las coordenadas del vector para que sean las de un vector diferente.
                    interseccionMinima.x = project.speaker(x).forma.ubicacion.x + project.speaker(x).forma.p_vector_laser.x * largoVectorLaser
                    interseccionMinima.y = project.speaker(x).forma.ubicacion.y + project.speaker(x).forma.p_vector_laser.y * largoVectorLaser
                    interseccionMinima.z = project.speaker(x).forma.ubicacion.z + project.speaker(x).forma.p_vector_laser.z * largoVectorLaser

                    '
                    ' dibujamos al final:
                    '
                    piv_transformando = punto3d_a_orientacion_open_gl(piv_transformando)
                    interseccionMinima = punto3d_a_orientacion_open_gl(interseccionMinima)

                    GL.Color3(Color.Black)
                    GL.LineWidth(1)

                    ' oscurito
                    GL.Begin(OpenTK.Graphics.OpenGL.PrimitiveType.LineLoop)

                    GL.Vertex3(interseccionMinima.x, interseccionMinima.y, interseccionMinima.z)
                    GL.Vertex3(piv_transformando.x, piv_transformando.y, piv_transformando.z)
                    GL.End()

                End If


                ' lo dejamos limpio para el proximo speaker:
                choques_plano_interseccion = False
                ' These are declared outside the speaker loop, so without this reset a hit from
                ' one speaker would mark the next one as hitting and keep an old minimum.
                ' vectoresPorDibujar need not be cleared because interseccion_valida gates every
                ' read of it.
                distanciaActual = 10000000

                For y = 1 To project.numeroDePlanos
                    interseccion_valida(y) = False
                Next

            End If ' de si el speaker es autorizado o no
        Next ' de el for de los speakers

    End Sub
    '
    ''' <summary>
    ''' Dibuja todos los speakers en su estado actual.
    ''' **ojo, no pone los vectores laser ni los dispersores.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub dibujaSpeakers2()

        Dim i, j As Integer 'contadores.
        ' yo tengo:
        Dim actual, transformado, transformado_2 As punto3d
        actual = New punto3d
        transformado = New punto3d
        transformado_2 = New punto3d
        '
        Dim p As Linea
        p = New Linea
        Dim distanciaMinima As Double = 100

        For i = 1 To project.numeroDeSpeakers
            ' A speaker is drawn only when its estado is set and its layer is on.
            If project.speaker(i).estado And project.layer(project.speaker(i).getLayer).isOn Then

                ' siempre va a estar listo el mesh para poder ser puesto en pantalla:

                ' de esta manera debo convertir a mesh los speakers antes de llamarlos a pantalla.
                ' tengo que llamar a buscar la direccion del mesh.
                ' primero tengo que pedirle al mesh que busque su direccion:
                project.speaker(i).actualizar_wireframe()
                '
                ' llamada al metodo con nuevos participantes.
                '

                If project.speaker(i).isSelected Then
                    'dibuja speaker del colas.
                    dibujaUnSpeakerCARAS2(i, Colores.colorDeFacesSpeaker_SELECCIONANDO)
                Else
                    'dibuja speaker del colas.
                    dibujaUnSpeakerCARAS2(i, Colores.colorDeFacesSpeaker_NORMAL)
                End If

                ' Edge lines are drawn only for speakers nearer than 30 units to the camera.
                ' Farther ones show just their faces.
                If Calculador.distancia_3d(
                    project.speaker(i).forma.getUbicacion,
                    camara.getUbicacion) < 30 Then
                    '
                    ' como esto si quedo:
                    '
                    GL.Color3(Colores.colorNormalDeLineasSpeaker)

                    GL.LineWidth(2)

                    GL.Begin(PrimitiveType.Lines)

                    For j = 1 To project.speaker(i).forma.dibujo.numeroDeLineas

                        transformado = punto3d_a_orientacion_open_gl(project.speaker(i).forma.dibujo.linea(j).vertice1)
                        GL.Vertex3(transformado.x, transformado.y, transformado.z)
                        transformado = punto3d_a_orientacion_open_gl(project.speaker(i).forma.dibujo.linea(j).vertice2)
                        GL.Vertex3(transformado.x, transformado.y, transformado.z)

                    Next

                    GL.End() ' del begin
                End If
                ' si dibujo el speaker.
            End If
            ' si debo dibujarlo o no. estado del speaker.
        Next
        ' de cada speaker.
    End Sub

End Class
