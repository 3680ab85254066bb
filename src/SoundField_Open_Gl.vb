' An OpenTK GL control that renders the sound-field scene of a Projecto: a textured floor quad,
' microphone outlines and SPL labels at audience planes and microphones, with a set of integer
' work modes that decide how the view reacts. recibe_projecto must be called before any drawing or
' SPL method, because they all read the shared project field. Camera and projection matrices are
' built from camara and the control size, and texture files are uploaded through
' cargar_textura_de_file into GL texture names kept on project.textura. The animation methods
' temporarily change the mode, auto_paint and frequency, then repaint synchronously in a blocking
' loop and restore them.
Imports System.Math
Imports System.Drawing
Imports OpenTK.Graphics
Imports OpenTK.Graphics.OpenGL
Partial Public Class SoundField_Open_Gl
    Inherits OpenTK.GLControl

    Public checkboxAutoDeContainer As CheckBox
    Public botonMoveRotate As Windows.Forms.Button

    ''' <summary>
    ''' Cargado, UnaVez and the Shared counters below are not read or written by any method shown
    ''' here.
    ''' </summary>
    Public Cargado As Boolean = False
    Public UnaVez As Boolean = False
    Public Shared contadorAuxiliar As Integer = 5
    Public Shared timeOfCalculus As Double = 0
    Public Shared timeOfPaint As Double = 0
    Public Shared pointCounter As Integer = 0
    Public Shared modoEvaluacion As Boolean = False
    Public camara As CamaraDeVideo
    Public esfera As icoesfera_
    ''' <summary>
    ''' Current work mode, one of the MODO_* values; changed through setModoDeTrabajo and
    ''' temporarily by the animation methods.
    ''' </summary>
    Dim modo_de_trabajo As Integer = 0
    ''' <summary>
    ''' Set once the texture file has been uploaded by this control, so dibujaTextura uploads it
    ''' only on its first successful pass.
    ''' </summary>
    Public texturaCargadaLocalmente As Boolean = False
    Public mostrarFrecuencia As Boolean = False
    Public contador_utilitario As Integer = 1
    Private punto_ojo As punto3d = New punto3d()
    Dim numero_de_identificacion As Integer = 0
    Dim project As Projecto

    Dim MouseDown_punto2dEnPantalla As Point = New Point()
    Dim distancia_punto_apretado As Point = New Point()
    Dim mouse_clic_rotando As Boolean = True
    Public frecuencia_f1 As Double = 1000
    Public ancho_de_banda As Integer = Constantes.ANCHO_BANDA_DOS_OCTAVAS

    Public auto_paint As Boolean = False
    Public fase_activada As Boolean = False
    Public modo_hd As Boolean
    Public vamosYendoDondeHayQueIr As Boolean = False
    ''' <summary>
    ''' 201 slots, each holding a 2D integer array allocated elsewhere.
    ''' </summary>
    Dim cuadriculas(200)(,) As Integer
    ''' <summary>
    ''' p2d and p3d are parallel, 1-based arrays filled by marca_puntos_2d_de_lineas2: p3d holds a
    ''' scene point and p2d its screen projection at the same index.
    ''' </summary>
    Dim p2d((Dibujo_de_direct.numero_maximo_de_lineas)) As Point
    Dim p3d((Dibujo_de_direct.numero_maximo_de_lineas)) As punto3d
    Dim punto_seleccionado As New punto3d
    Dim punto2dSpeaker(1000) As Point
    Public nDeSpeakerMasCercanoSeleccionando As Integer = 0
    Dim mouseX As Integer
    Dim MouseY As Integer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Mode identifiers compared with modo_de_trabajo. Being Public Shared fields rather than
    ''' constants, they can be reassigned at run time.
    ''' </summary>
    Public Shared MODO_NORMAL As Integer = 0
    Public Shared MODO_AUDIENCIA As Integer = 1
    Public Shared MODO_DIBUJO As Integer = 2
    Public Shared MODO_MIDIENDO As Integer = 3
    Public Shared MODO_SELECCIONA_PUNTO_EN_PISO As Integer = 4
    Public Shared MODO_SELECCIONA_SPEAKER As Integer = 5
    Public Shared MODO_ESFERA As Integer = 6
    Public Shared MODO_COVERAGE_THE_MOVIE As Integer = 7
    Public Shared MODO_SOMBRAS As Integer = 8
    Public Shared MODO_SELECCIONA_PUNTO_EN_WIREFRAME As Integer = 9
    Public Shared MODO_AJUSTE_POSICION_SPEAKER As Integer = 10
    Public Shared MODO_RECTANGULO_SELECCIONADOR As Integer = 11
    Public Shared MODO_SELECCIONA_PUNTO_EN_LINEA As Integer = 12
    Public Shared MODO_AUDIENCIA_EN_PISO As Integer = 13
    Public Shared MODO_ROTAR_SPEAKER_CON_MOUSE As Integer = 14
    Public Shared MODO_AUDIENCIA_MOUSE As Integer = 15
    Public Shared MODO_MOVER_SPEAKER As Integer = 16
    Public coloresUI As ConjuntoDeColoresDeDirect = Config.coloresUI
    '*************************************************************
    '*************************************************************
    Public Sub New()
        ' Initial eye point (-20, -20, 20); the setCam* methods overwrite it later.
        punto_ojo.x = -20
        punto_ojo.y = -20
        punto_ojo.z = 20

        camara = New CamaraDeVideo()

        esfera = New icoesfera_()
        ' The sphere mesh is built once here, so MODO_ESFERA can use it without rebuilding.
        esfera.inicializar()
    End Sub
    '*************************************************************
    '*************************************************************
    Public Sub dibujaTextura()
        ' Both flags must be True; the texture is skipped entirely otherwise, with no message.
        If project.textura.texturaIsCargada = True And project.textura.estado = True Then
            If (System.IO.File.Exists(project.textura.texturePath)) Then
                If texturaCargadaLocalmente = False Then
                    ' The GL name stored here replaces any earlier id_textura on the project.
                    project.textura.id_textura = cargar_textura_de_file(project.textura.texturePath)
                    texturaCargadaLocalmente = True
                End If

                Dim i As Integer
                ' Sized 0..4 so the four corners can use indices 1 to 4, matching
                ' project.textura.p; index 0 stays empty.
                Dim rotada1(4) As punto3d
                For i = 1 To 4
                    rotada1(i) = New punto3d
                Next
                GL.Enable(EnableCap.Texture2D)
                GL.Enable(EnableCap.Blend)



                ' Standard alpha blending, so transparent pixels of a 32-bit image show the scene
                ' behind the quad.
                GL.BlendFunc(BlendingFactorSrc.SrcAlpha, _
                BlendingFactorDest.OneMinusSrcAlpha)

                GL.Color3(Color.White)
                GL.BindTexture(TextureTarget.Texture2D, project.textura.id_textura)
                For i = 1 To 4
                    rotada1(i) = punto3d_a_orientacion_open_gl(project.textura.p(i))
                Next
                ' Corner p(1) gets texture coordinate (0,0), p(2) (0,1), p(3) (1,1) and p(4)
                ' (1,0), so the image is stretched over the quad in that corner order.
                GL.Begin(PrimitiveType.Quads)
                GL.TexCoord2(0.0, 0.0) : GL.Vertex3(rotada1(1).x, rotada1(1).y, rotada1(1).z)
                GL.TexCoord2(0.0, 1.0) : GL.Vertex3(rotada1(2).x, rotada1(2).y, rotada1(2).z)
                GL.TexCoord2(1.0, 1.0) : GL.Vertex3(rotada1(3).x, rotada1(3).y, rotada1(3).z)
                GL.TexCoord2(1.0, 0.0) : GL.Vertex3(rotada1(4).x, rotada1(4).y, rotada1(4).z)
                GL.End()
                ' Unbinding and disabling 2D texturing afterwards keeps the following untextured
                ' geometry from sampling this image.
                GL.BindTexture(TextureTarget.Texture2D, 0)
                GL.Disable(EnableCap.Texture2D)

            Else
                MsgBox("Texture file lost")
                ' Clearing the flag makes the outer test fail on later repaints, so the message
                ' box appears once rather than on every frame.
                project.textura.texturaIsCargada = False
            End If
        End If
    End Sub
    '*************************************************************
    '*************************************************************
    Private Sub lanzaOpenFile_textura()
        Dim filename As String
        Dim openFileDialog As OpenFileDialog = New OpenFileDialog()
        ' If the dialog is cancelled, nothing is loaded.
        If (openFileDialog.ShowDialog <> Windows.Forms.DialogResult.OK) Then Exit Sub
        filename = openFileDialog.FileName

        project.textura.id_textura = cargar_textura_de_file(filename)
        ' texturaIsCargada only becomes True for a nonzero GL name; a zero name leaves the flag as
        ' it was.
        If project.textura.id_textura <> 0 Then project.textura.texturaIsCargada = True
    End Sub
    '*************************************************************
    '*************************************************************
    Public Function cargar_textura(ByVal bmp As System.Drawing.Bitmap) As Integer
        Dim data As System.Drawing.Imaging.BitmapData
        ' GenTexture and the calls below act on the GL context current at call time, so this must
        ' run on a thread where the control's context is current.
        Dim id_textura_ As Integer = OpenTK.Graphics.OpenGL.GL.GenTexture
        OpenTK.Graphics.OpenGL.GL.BindTexture(OpenTK.Graphics.OpenGL.TextureTarget.Texture2D, id_textura_)
        ' Locking as Format32bppArgb yields bytes in B, G, R, A order in memory, which is why the
        ' upload below uses PixelFormat.Bgra with RGBA internal storage.
        data = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
        OpenTK.Graphics.OpenGL.GL.TexImage2D(OpenTK.Graphics.OpenGL.TextureTarget.Texture2D, 0, OpenTK.Graphics.OpenGL.PixelInternalFormat.Rgba, data.Width, data.Height, 0, OpenTK.Graphics.OpenGL.PixelFormat.Bgra, OpenTK.Graphics.OpenGL.PixelType.UnsignedByte, data.Scan0)
        bmp.UnlockBits(data)
        ' We haven't uploaded mipmaps, so disable mipmapping (otherwise the texture will not appear).
        ' On newer video cards, we can use GL.GenerateMipmaps() instead.
        OpenTK.Graphics.OpenGL.GL.TexParameter(OpenTK.Graphics.OpenGL.TextureTarget.Texture2D, OpenTK.Graphics.OpenGL.TextureParameterName.TextureMinFilter, OpenTK.Graphics.OpenGL.TextureMinFilter.Linear)
        OpenTK.Graphics.OpenGL.GL.TexParameter(OpenTK.Graphics.OpenGL.TextureTarget.Texture2D, OpenTK.Graphics.OpenGL.TextureParameterName.TextureMagFilter, OpenTK.Graphics.OpenGL.TextureMagFilter.Linear)
        ' The bitmap passed in is disposed here, so the caller cannot use it after this returns.
        bmp.Dispose()
        Return id_textura_
    End Function
    Public Function cargar_textura_de_file(ByVal filename As String) As Integer
        ' Null, empty or blank names raise ArgumentException before any file access; a missing or
        ' unreadable file makes the Bitmap constructor throw instead.
        If String.IsNullOrWhiteSpace(filename) Then Throw New ArgumentException(filename)
        Return cargar_textura(New Bitmap(filename))
    End Function
    '*************************************************************
    '*************************************************************
    Public Sub setControlesContainer(ByVal check As CheckBox)
        checkboxAutoDeContainer = check
    End Sub
    '*************************************************************
    '*************************************************************
    Public Sub crazySpeaker()
        Dim tiempoDeSleep As Integer = 100
        ' Mode, auto_paint and frequency are saved here and restored after the loop. The speaker's
        ' position and rotation are not saved, so they keep their final values.
        Dim valor_bakcup As Integer = Me.modo_de_trabajo
        Dim auto_paint_b As Boolean = auto_paint
        Dim frec_bakcup As Double = frecuencia_f1
        Me.modo_de_trabajo = Me.MODO_COVERAGE_THE_MOVIE
        auto_paint = True
        ' 40 steps move speaker 1 by 0.5 in X and 10 in Z rotation each, for a total of +20 and
        ' +400. With the 100 ms sleep, the loop blocks the UI thread for about 4 seconds plus
        ' calculation and paint time.
        For i As Integer = 1 To 40
            project.speaker(1).forma.setUbicacion_X(project.speaker(1).forma.getUbicacionX + 0.5)
            project.speaker(1).forma.setRotacion_z(project.speaker(1).forma.getRotacion_z() + 10)
            Me.Calcula_campo_sonoro()
            ' Refresh repaints synchronously, so each step is shown before the thread sleeps.
            Me.Refresh()
            System.Threading.Thread.Sleep(tiempoDeSleep)
        Next
        Me.modo_de_trabajo = valor_bakcup
        auto_paint = auto_paint_b
        frecuencia_f1 = frec_bakcup
        Me.Calcula_campo_sonoro()
        Me.Refresh()

    End Sub
    Public Sub coverageTheMovie()
        Dim tiempoDeSleep As Integer = 400
        Dim valor_bakcup As Integer = modo_de_trabajo
        Dim auto_paint_b As Boolean = auto_paint
        Dim frec_bakcup As Double = frecuencia_f1
        modo_de_trabajo = MODO_COVERAGE_THE_MOVIE
        auto_paint = True
        Dim i As Integer
        ' Walks the ISO frequency index from the one for 50 to the one for 12500, taking every
        ' third index. Each step recalculates, repaints and then waits 400 ms on the calling
        ' thread.
        For i = Constantes.get_numero_de_frecuencia_iso(50) To Constantes.get_numero_de_frecuencia_iso(12500) Step 3
            frecuencia_f1 = Constantes.get_frecuencia_iso(i)
            Calcula_campo_sonoro()
            Me.Refresh()
            System.Threading.Thread.Sleep(tiempoDeSleep)
        Next
        modo_de_trabajo = valor_bakcup
        auto_paint = auto_paint_b
        frecuencia_f1 = frec_bakcup

        ' Recalculating after the restore makes the display match the saved frequency and mode
        ' again.
        Calcula_campo_sonoro()
        Me.Refresh()
    End Sub
    '*************************************************************
    '*************************************************************
    Public Sub recibe_projecto(ByVal project_ As Projecto)
        ' Holds a reference, not a copy, so later edits to the project show on the next draw.
        project = project_
    End Sub
    '*************************************************************
    '*************************************************************
#Region "metodos de acceso y modificaqcion de variables usadas como ojo de camara y tal"
    Public Sub setCamXYZ(ByVal X As Single, ByVal Y As Single, ByVal Z As Single)
        ' Only punto_ojo changes here; the view matrix in SetupCamera is built from camara, and
        ' Refresh triggers a synchronous repaint.
        Me.punto_ojo.x = X
        Me.punto_ojo.y = Y
        Me.punto_ojo.z = Z
        Me.Refresh()
    End Sub
    Public Sub setCamX(ByVal valor As Double)
        Me.punto_ojo.x = valor
        Me.Refresh()
    End Sub
    Public Sub setCamY(ByVal valor As Double)
        Me.punto_ojo.y = valor
        Me.Refresh()
    End Sub
    Public Sub setCamZ(ByVal valor As Double)
        Me.punto_ojo.z = valor
        Me.Refresh()
    End Sub
#End Region
#Region "metodos usados para regenerar la ventana"
    '#########################################################################
    '#########################################################################
    Private Sub Init()
        ' Depth testing with Less and a clear depth of 1.0 makes nearer fragments win. The
        ' QuickFont viewport is invalidated so its text is laid out for the current viewport.
        GL.ClearColor(coloresUI.clearcolor)
        GL.Enable(EnableCap.DepthTest)
        GL.DepthFunc(DepthFunction.Less)
        GL.ClearDepth(1.0F)
        GL.Hint(HintTarget.PerspectiveCorrectionHint, HintMode.Nicest)
        GL.ShadeModel(ShadingModel.Smooth)
        QuickFont.QFont.InvalidateViewport()
    End Sub
    '#########################################################################
    '#########################################################################
    Private Sub SetupView()
        Dim w As Single = Me.Width
        Dim h As Single = Me.Height

        ' Guards the division below for a control with zero height, for example while minimised;
        ' the aspect ratio then becomes the width itself.
        If (h = 0.0F) Then
            h = 1.0F
        End If

        Dim aspect_ratio As Single = w / h

        ' Field of view is 1.04 radians, about 59.6 degrees, with clip planes at 1 and 1000 units.
        ' An 800x600 control gives an aspect ratio of 1.333.
        Dim perspective_matrix As OpenTK.Matrix4 = OpenTK.Matrix4.CreatePerspectiveFieldOfView(
            1.04F,
        aspect_ratio, 1.0F, 1000.0F)

        GL.MatrixMode(MatrixMode.Projection)
        GL.LoadIdentity()
        GL.LoadMatrix(perspective_matrix)
        ' The viewport covers the whole control and must match the aspect ratio used above, or the
        ' scene appears stretched.
        GL.Viewport(0, 0, Me.Width, Me.Height)
    End Sub
    '*************************************************************
    '*************************************************************
    Public Function capturaOpenGl()
        ' Reads the front buffer, so the captured image is the last frame presented.
        GL.ReadBuffer(ReadBufferMode.Front)
        Dim bmp As New Bitmap(Me.Width, Me.Height)
        Dim data As System.Drawing.Imaging.BitmapData = bmp.LockBits(Me.ClientRectangle, Imaging.ImageLockMode.WriteOnly, Imaging.PixelFormat.Format24bppRgb)
        ' Bgr byte order matches the Format24bppRgb memory layout of the bitmap.
        GL.ReadPixels(0, 0, Me.ClientSize.Width, Me.ClientSize.Height, PixelFormat.Bgr, PixelType.UnsignedByte, data.Scan0)
        bmp.UnlockBits(data)

        ' GL returns rows bottom-up, so the bitmap is flipped vertically to get a normal top-down
        ' image.
        bmp.RotateFlip(RotateFlipType.RotateNoneFlipY)
        Return bmp
    End Function
    '#########################################################################
    '#########################################################################
    Private Sub SetupCamera()
        ' Maps project coordinates to GL axes: x stays x, project z becomes GL y (up), and project
        ' y is negated to become GL z. The up vector (0,1,0) is therefore the project's z axis.
        Dim lookat_matrix As OpenTK.Matrix4 = OpenTK.Matrix4.LookAt(camara.ubicacion.x, camara.ubicacion.z, -camara.ubicacion.y, camara.apunta.x, camara.apunta.z, -camara.apunta.y, 0.0F, 1.0F, 0.0F)
        GL.MatrixMode(MatrixMode.Modelview)
        GL.LoadIdentity()
        GL.LoadMatrix(lookat_matrix)
    End Sub
    '*************************************************************
    '*************************************************************
    Public Sub display()
        dibuja_EL_MUNDO()
    End Sub


#End Region
    '*************************************************************
    '*************************************************************
    Public Sub set_numero_de_identificacion(ByVal index As Integer)
        numero_de_identificacion = index
    End Sub
    '*************************************************************
    '*************************************************************
#Region "metodos de dibujo 2d, sin uso ya no de open gl"
    Public Sub dibujaMicrofonos()
        GL.Color3(Color.Black)
        GL.LineWidth(2)

        Dim punto3d_o, punto3d_d As New punto3d

        ' Mics are 1-based, from 1 to numeroDeMics; only those with estado True are drawn, each in
        ' its own RGB colour.
        For i As Integer = 1 To project.numeroDeMics
            If project.mic(i).estado = True Then
                project.mic(i).image.actualizar_puntos()
                GL.Color3(Color.FromArgb(project.mic(i).colorR, project.mic(i).colorG, project.mic(i).colorB))
                GL.LineWidth(2)
                For j As Integer = 1 To project.mic(i).image.numero_de_lineas
                    ' Each line is drawn as a two-vertex loop, which renders as a single segment
                    ' from p1 to p2.
                    GL.Begin(PrimitiveType.LineLoop)
                    punto3d_o = punto3d_a_orientacion_open_gl(project.mic(i).image.linea(j).p1)
                    punto3d_d = punto3d_a_orientacion_open_gl(project.mic(i).image.linea(j).p2)
                    GL.Vertex3(punto3d_o.x, punto3d_o.y, punto3d_o.z)
                    GL.Vertex3(punto3d_d.x, punto3d_d.y, punto3d_d.z)
                    GL.End()
                Next
            End If
        Next
    End Sub
    '*************************************************************
    '*************************************************************
#End Region
#Region "metodos de dibujo de micros"

    Public Sub dibujaProbesAudiencias()
        ' Surfaces are authorised first, since only planes marked autorizado get a label.
        project.autorizacionDeSuperficies()
        ' Bandwidth and phase are overridden for the calculation and restored at the end of the
        ' method.
        Dim valor_backup As Integer = Me.ancho_de_banda
        Me.ancho_de_banda = Config.probeTipoDePonderacion
        Dim f_backup As Boolean = Me.fase_activada
        Me.fase_activada = True
        Dim txt As String = " dBA"
        If Config.probeTipoDePonderacion = Constantes.ANCHO_BANDA_PONDERACION_Z Then txt = " dBZ"

        Dim separacion_porcentual_x As Integer = 5
        Dim separacion_porcentual_y As Integer = 5
        project.autorizacionDeCajas()
        For i As Integer = 1 To project.numeroDeSpeakers
            If project.speaker(i).autorizado Then
                ' Speaker generator constants are recomputed with phase True before any SPL sum,
                ' so the values reflect the current speaker state.
                project.speaker(i).calcula_constantes_para_generador(True)
            End If
        Next
        Dim p_w3d_de_m As New punto3d
        Dim p_w3d_de_s As New punto3d
        Dim p_paraTexto2d As Point = New Point()
        For i As Integer = 1 To project.numeroDePlanos
            If project.plano(i).autorizado Then
                project.plano(i).actualizar_puntos()
                Dim spl As Double
                ' SPL is evaluated at each plane's centre with the configured weighting.
                spl = calculaSPLPonderado(project.plano(i).getPuntoCentral, Config.probeTipoDePonderacion)
                spl = Math.Round(spl)
                ' Values are rounded before the cut-off. 9.6 rounds to 10 and is shown as "10 dB",
                ' while 9.4 rounds to 9 and is shown as "0 dB".
                If spl < 10 Then spl = 0
                Dim salida = spl.ToString() & " dB"

                p_paraTexto2d = (puntoEquivalente2dEnPantalla(project.plano(i).getPuntoCentral))

                ' Text and screen point are handed to datosParaTextoEnLote rather than drawn here.
                datosParaTextoEnLote.tragateTextoYPunto(salida, p_paraTexto2d)

            End If
        Next
        Dim indicadorParaSplDirecto As String
        If Config.probeTipoDePonderacion = Constantes.ANCHO_BANDA_PONDERACION_Z Then
            indicadorParaSplDirecto = "SPL is dB unweighted"
        Else
            indicadorParaSplDirecto = "SPL is dB A"
        End If
        ' The weighting legend at (20, 20) is added only in MODO_NORMAL.
        If Me.getModoDeTrabajo() = Me.MODO_NORMAL Then
            datosParaTextoEnLote.tragateTextoYPunto(indicadorParaSplDirecto, New Point(20, 20))
        End If
        Me.ancho_de_banda = valor_backup
        Me.fase_activada = f_backup
    End Sub

    Public Sub dibujaProbesMicrofonos()
        Dim valor_backup As Integer = Me.ancho_de_banda
        ' Microphone probes compute with third-octave bandwidth and phase on, and the previous
        ' values are restored at the end.
        Me.ancho_de_banda = Constantes.ANCHO_BANDA_TERCIO_OCTAVA
        Dim f_backup As Boolean = Me.fase_activada
        Me.fase_activada = True
        Dim txt As String = " dBA"


        If Config.probeTipoDePonderacion = Constantes.ANCHO_BANDA_PONDERACION_Z Then txt = " dBZ"
        Dim separacion_porcentual_x As Integer = 5
        Dim separacion_porcentual_y As Integer = 5
        project.autorizacionDeCajas()
        project.autorizacionDeMicrofonos()
        For i As Integer = 1 To project.numeroDeSpeakers
            If project.speaker(i).autorizado Then
                project.speaker(i).calcula_constantes_para_generador(Me.fase_activada)
            End If
        Next
        For i As Integer = 1 To project.numeroDeMics
            If project.mic(i).autorizado = True Then
                Dim spl As Double = calculaSPLPonderado(project.mic(i).image.ubicacion, Config.probeTipoDePonderacion)
                ' The cut-off is applied before rounding. 19.7 becomes 0 and 20.2 is shown as "20
                ' dB".
                If spl < 20 Then spl = 0
                Dim salida As String = "" & System.Math.Round(spl)

                salida = salida + " dB"
                project.mic(i).puntoParaIndicador2d = puntoEquivalente2dEnPantalla(project.mic(i).image.ubicacion)
                ' Unlike the audience probes, the label is drawn immediately, 5 pixels right and
                ' down from the mic's projected screen point, which is also stored on the mic.
                Me.dibujaTextoEnCoordenadas2d(salida, project.mic(i).puntoParaIndicador2d.X + separacion_porcentual_x, project.mic(i).puntoParaIndicador2d.Y + separacion_porcentual_y, 12.0)
                ' When the UTILITARIO form is visible, the first mic's reading is appended to its
                ' text box with the model name of speaker 1, one line per call.
                If UTILITARIO.Visible And i = 1 Then
                    UTILITARIO.TextBox1.Text = UTILITARIO.TextBox1.Text & project.speaker(1).getModel().getName & "  " & salida & vbCrLf
                End If
            End If
        Next
        Dim indicadorParaSplDirecto As String
        If Config.probeTipoDePonderacion = Constantes.ANCHO_BANDA_PONDERACION_Z Then
            indicadorParaSplDirecto = "SPL is dB unweighted"
        Else
            indicadorParaSplDirecto = "SPL is dB A"
        End If
        If Me.getModoDeTrabajo() = Me.MODO_NORMAL Then
            Me.dibujaTextoEnCoordenadas2d(indicadorParaSplDirecto, 20, 20, 11)
        End If
        Me.ancho_de_banda = valor_backup
        Me.fase_activada = f_backup
    End Sub
    Public Function calculaSPLPonderado(ByVal p As punto3d, ByVal tipoDePonderacion As Integer)
        ' Delegates the weighted sum to the project, so both probe methods share the project's
        ' calculation.
        Return project.calculaSPLPonderado(p, tipoDePonderacion)
    End Function
    ''' <summary>
    ''' The same sum as Projecto.calculaSPLPonderado, which calculaSPLPonderado calls.
    ''' </summary>
    Public Function calculaSPLPonderado_respaldo(ByVal p As punto3d, ByVal tipoDePonderacion As Integer)
        Dim pesos As Double()
        ReDim pesos(8)
        Dim pesosDeFacto() As Double
        Dim pesosLenght As Double = 8.0

        Dim SPL As Double
        Dim rawSpl As Double
        Dim results As Double = 0.0
        Dim suma As Double = 0.0

        ' Nine values passed one per iteration as the second argument of calculaSplLentoPara_R_F.
        pesos(0) = 31
        pesos(1) = 63
        pesos(2) = 125
        pesos(3) = 250
        pesos(4) = 500
        pesos(5) = 1000
        pesos(6) = 2000
        pesos(7) = 4000
        pesos(8) = 8000


        ReDim pesosDeFacto(8)
        ' Per-band factors, squared and applied to linear power only when A weighting is
        ' requested. For Z weighting, all bands count equally.
        pesosDeFacto(0) = (0.0107)
        pesosDeFacto(1) = (0.048977)
        pesosDeFacto(2) = (0.156675)
        pesosDeFacto(3) = (0.37153)
        pesosDeFacto(4) = (0.69183)
        pesosDeFacto(5) = (1.0)
        pesosDeFacto(6) = (1.1481)
        pesosDeFacto(7) = (1.122)
        pesosDeFacto(8) = (0.881)

        For i = 0 To 8
            SPL = project.calculaSplLentoPara_R_F(p, pesos(i), False)
            ' Each band's dB value is turned into linear power before summing. Two bands at 80 dB
            ' give 2e8, and 10*Log10(2e8) is about 83.0 dB.
            rawSpl = 10 ^ (SPL / 10)
            If tipoDePonderacion = Constantes.ANCHO_BANDA_PONDERACION_A Then
                ' Example: factor 0.69183 squared is about 0.4786, so an 80 dB band adds 4.786e7,
                ' which is about 76.8 dB on its own.
                rawSpl = rawSpl * pesosDeFacto(i) ^ 2
            End If
            suma += rawSpl
        Next

        results = 10 * Math.Log10(suma)
        Return results
    End Function
#End Region
#Region "metodos para acceso al modo de trabajo"
    Public Function getModoDeTrabajo()
        Return modo_de_trabajo
    End Function
    Public Sub setModoDeTrabajo(ByVal i As Integer)
        ' Only one branch runs. Values with no branch, such as MODO_COVERAGE_THE_MOVIE or
        ' MODO_MOVER_SPEAKER, leave the current mode unchanged.
        If i = MODO_NORMAL Then
            modo_de_trabajo = MODO_NORMAL
            datosModoAudiencia.recibiendoAudienciaYNoPunto = False
        ElseIf i = MODO_AUDIENCIA Then
            modo_de_trabajo = MODO_AUDIENCIA
            datosModoAudiencia.recibiendoAudienciaYNoPunto = True
            ' Screen projections of the points are precomputed on entry, so mouse picking in this
            ' mode can compare against them.
            marca_puntos_2d()
        ElseIf i = MODO_AUDIENCIA_MOUSE Then
            modo_de_trabajo = MODO_AUDIENCIA_MOUSE
            datosModoAudienciaMouse.reset()
            marca_ubicaciones_audiencias()
        ElseIf i = MODO_AUDIENCIA_EN_PISO Then
            modo_de_trabajo = MODO_AUDIENCIA_EN_PISO
            datosModoPuntoPiso.reset()
            datosModoAudiencia.reset()
        ElseIf i = MODO_ROTAR_SPEAKER_CON_MOUSE Then
            modo_de_trabajo = MODO_ROTAR_SPEAKER_CON_MOUSE
            ' Entering speaker rotation also enables the laser display in Config.
            Config.laserEnabled = True
            datosModoRotarSpeaker.reset()
        ElseIf i = MODO_DIBUJO Then
            modo_de_trabajo = MODO_DIBUJO
        ElseIf i = MODO_MIDIENDO Then
            modo_de_trabajo = MODO_MIDIENDO
            marca_puntos_2d()
        ElseIf i = MODO_SELECCIONA_PUNTO_EN_PISO Then
            modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_PISO
            datosModoAudiencia.recibiendoAudienciaYNoPunto = False
            datosModoPuntoPiso.reset()
        ElseIf i = MODO_SELECCIONA_SPEAKER Then
            modo_de_trabajo = MODO_SELECCIONA_SPEAKER
            Me.marcaUbicaciones2dDeSpeakers()
        ElseIf i = MODO_ESFERA Then
            ' The sphere data is calculated before the mode switches, so the first paint in
            ' MODO_ESFERA already has it.
            calculaEsfera()
            modo_de_trabajo = MODO_ESFERA
        ElseIf i = MODO_SOMBRAS Then
            modo_de_trabajo = MODO_SOMBRAS
        ElseIf i = MODO_SELECCIONA_PUNTO_EN_WIREFRAME Then
            modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_WIREFRAME
            marca_puntos_2d()
            datosModoPuntoEnWireframe.reset()
            datosModoAudiencia.recibiendoAudienciaYNoPunto = False
        ElseIf i = MODO_SELECCIONA_PUNTO_EN_LINEA Then
            modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_LINEA
            marca_puntos_2d_de_lineas()
            datosModoPuntoEnLinea.reset()
        ElseIf i = MODO_AJUSTE_POSICION_SPEAKER Then
            modo_de_trabajo = MODO_AJUSTE_POSICION_SPEAKER
        ElseIf i = MODO_RECTANGULO_SELECCIONADOR Then
            modo_de_trabajo = MODO_RECTANGULO_SELECCIONADOR
        ElseIf i = MODO_SELECCIONA_PUNTO_EN_LINEA Then
            modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_LINEA
            datosModoPuntoEnLinea.reset()
            datosModoAudiencia.recibiendoAudienciaYNoPunto = False
        End If
    End Sub
#End Region

#Region "leches seco "
    Public Sub marca_puntos_2d_de_lineas2()
        Dim paso As Integer = 0
        Dim d As Double = 1.0
        Dim td As Double = 0
        Dim p3d_aux As New punto3d
        Dim p3d_aux2 As New punto3d
        Dim dibujo_aux As Dibujo_de_direct = project.dibujo
        For i As Integer = 1 To project.dibujo.numero_de_lineas
            ' With d = 1.0, td is the line length in whole units after truncation. A line of
            ' length 0.7 gives 0 and is recorded; a line of length 1.3 gives 1 and is skipped.
            td = Calculador.distancia_3d(dibujo_aux.linea(i).p1, dibujo_aux.linea(i).p2) / d

            td = Math.Truncate(td)
            If td = 0 Then

                paso = paso + 1
                p3d(paso) = New punto3d
                ' Only the start point p1 of each short line is stored, at the 1-based index paso,
                ' together with its screen projection in p2d.
                p3d(paso) = project.dibujo.linea(i).p1
                p2d(paso) = New Point()
                p2d(paso) = puntoEquivalente2dEnPantalla(p3d(paso))
            End If


        Next
        ' The count of recorded points is passed to the wireframe selection data, which reads p2d
        ' and p3d up to this count.
        datosModoPuntoEnWireframe.numeroDePuntos = paso

    End Sub
#End Region
End Class
