' Renders a sound-system project in an OpenGL control and computes sound pressure levels over its
' audience planes. Painting goes OnPaint → Init and SetupView on the first paint after load →
' clear → SetupCamera → display → dibuja_EL_MUNDO → SwapBuffers. Project points are z-up, and
' every vertex is sent to OpenGL as (x, z, -y), so GL's y axis is vertical. Calcula_campo_sonoro
' stores a color index per mesh cell in cuadriculas, and pinta_spl_en_audiencias only reads those
' indices, so the first must run before the second. Mouse drag, wheel and click move the
' CamaraDeVideo and then ask for a repaint, while the view* methods animate the camera step by
' step on the calling thread.
Option Strict Off
Imports System.Threading
Imports OpenTK
Imports OpenTK.Graphics
Imports OpenTK.Graphics.OpenGL
Imports OpenTK.Input
Imports QuickFont
Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' A GLControl that owns the drawing state, the camera and the SPL grids. It reads everything else
''' from the Projecto given to recibe_projecto.
''' </summary>
Public Class SoundField_dibujador
    Inherits GLControl
    'Propiedades 

    Public Cargado As Boolean = False
    ''' <summary>
    ''' Makes Init and SetupView run once, on the first paint after loading. After that only
    ''' OnResize calls SetupView again.
    ''' </summary>
    Public UnaVez As Boolean = False

    ''' <summary>
    ''' Source of the eye and target points that SetupCamera turns into the modelview matrix. Mouse
    ''' handlers and the view animations change it.
    ''' </summary>
    Public camara As CamaraDeVideo
    Public contador_utilitario As Integer = 1
    ''' <summary>
    ''' A separate copy of the eye position, kept by setCam* and rotar_camara_horizontalmente.
    ''' SetupCamera reads camara, not this field, so changing only punto_ojo does not move the view.
    ''' </summary>
    Private punto_ojo As New punto3d
    Private numero_de_identificacion As Integer = 0
    Public project As Projecto

    ''' <summary>
    ''' Anchor of the current left-button drag. mouse_arrastrando moves it forward by a fixed step
    ''' each time the camera moves one increment.
    ''' </summary>
    Private punto_apretado As New Point
    Private distancia_punto_apretado As New Point

    'Para saber que hacer cuando se arrastre el mouse
    Private mouse_clic_rotando As Boolean = True ' true si se esta rotando la camara falso en cualquier otro caso

    ''' <summary>
    ''' Center frequency that calcula_spl_en uses, both directly and to pick the neighboring ISO
    ''' bands.
    ''' </summary>
    Public frecuencia_f1 As Double = 1000
    ''' <summary>
    ''' Compared with the Constantes bandwidth values in calcula_spl_en. A value that matches none
    ''' of them leaves only the center frequency in the average.
    ''' </summary>
    Public ancho_de_banda As Integer = 0

    Public auto_paint As Boolean = False
    ''' <summary>
    ''' When True, speaker contributions are summed as phasors and converted with 20·log10. When
    ''' False, amplitudes are added and converted with 10·log10.
    ''' </summary>
    Public fase_activada As Boolean = False
    Public modo_hd As Boolean

    ''' <summary>
    ''' Sets the default eye at (-20, -20, 20) in project coordinates and creates the camera. The
    ''' camera's own position is not taken from punto_ojo here.
    ''' </summary>
    Sub New()
        Me.punto_ojo.x = -20
        Me.punto_ojo.y = -20
        Me.punto_ojo.z = 20
        camara = New CamaraDeVideo()
    End Sub

    ''' <summary>
    ''' Must be called before the first paint, because every drawing and SPL routine reads counts
    ''' and arrays from project.
    ''' </summary>
    Sub recibe_projecto(ByVal project_ As Projecto)
        project = project_
    End Sub

    ''' <summary>
    ''' Keeps punto_ojo and the camera in step, then calls Refresh, which repaints at once instead
    ''' of queuing an invalidate.
    ''' </summary>
    Sub setCamXYZ(ByVal X As Single, ByVal Y As Single, ByVal Z As Single)
        punto_ojo.x = X
        punto_ojo.y = Y
        punto_ojo.z = Z
        camara.setUbicacionXYZ(X, Y, Z)
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' setCamX, setCamY and setCamZ each take the other two coordinates from the camera's current
    ''' location, so only the named axis changes.
    ''' </summary>
    Sub setCamX(ByVal valor As Double)
        punto_ojo.x = valor
        camara.setUbicacionXYZ(valor, camara.getUbicacion.y, camara.getUbicacion.z)
        Me.Refresh()
    End Sub

    Sub setCamY(ByVal valor As Double)
        punto_ojo.y = valor
        camara.setUbicacionXYZ(camara.getUbicacion.x, valor, camara.getUbicacion.z)
        Me.Refresh()
    End Sub

    Sub setCamZ(ByVal valor As Double)
        punto_ojo.z = valor
        camara.setUbicacionXYZ(camara.getUbicacion.x, camara.getUbicacion.y, valor)
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Sets the light-green clear color from 0–255 components through Convert.d_255. It also
    ''' enables depth testing with Less and a clear depth of 1, so a fragment is kept only when it
    ''' is strictly nearer than what is already stored.
    ''' </summary>
    Private Sub Init()
        ' Setup opengl flags
        GL.ClearColor(Convert.d_255(222), Convert.d_255(255), Convert.d_255(222), 1.0F)
        GL.Enable(EnableCap.DepthTest)
        GL.DepthFunc(DepthFunction.Less)
        GL.ClearDepth(1.0)
        GL.Hint(HintTarget.PerspectiveCorrectionHint, HintMode.Nicest)
        GL.ShadeModel(ShadingModel.Smooth)
        QuickFont.QFont.InvalidateViewport()
    End Sub

    ''' <summary>
    ''' Builds the perspective projection from the control size. fovy is 1.04 radians, about 59.6°,
    ''' and the near and far planes are 1 and 500, so geometry beyond 500 units is clipped. For
    ''' example, an 800×600 control gives aspect 1.333.
    ''' </summary>
    Private Sub SetupView()
        Dim ancho As Single = Me.Width
        Dim alto As Single = Me.Height
        Dim aspect As Single
        Dim fovy As Single = 1.04F, perspective As Matrix4

        ' A minimized or collapsed control can report height 0, which would make the aspect ratio
        ' a division by zero.
        If (alto = 0) Then alto = 1
        aspect = ancho / alto
        perspective = Matrix4.CreatePerspectiveFieldOfView(fovy, aspect, 1, 500.0F)

        GL.MatrixMode(MatrixMode.Projection)
        GL.LoadIdentity()
        GL.LoadMatrix(perspective)

        ' The viewport uses the integer Width and Height, not the clamped alto, so a zero-height
        ' control gets a zero-height viewport.
        GL.Viewport(0, 0, Width, Height)
    End Sub

    ''' <summary>
    ''' Converts the z-up camera points to GL's y-up frame with (x, z, -y) and uses (0, 1, 0) as the
    ''' up vector. For example, a camera at (-20, -20, 20) becomes eye (-20, 20, 20).
    ''' </summary>
    Private Sub SetupCamera()
        Dim m_camara As Matrix4 = Matrix4.LookAt( _
            CSng(camara.ubicacion.x), CSng(camara.ubicacion.z), CSng(-camara.ubicacion.y), _
            CSng(camara.apunta.x), CSng(camara.apunta.z), CSng(-camara.apunta.y), _
            0, 1, 0)
        GL.MatrixMode(MatrixMode.Modelview)
        GL.LoadIdentity()
        GL.LoadMatrix(m_camara)
    End Sub

    ''' <summary>
    ''' Entry point that OnPaint calls after the projection and camera matrices are set.
    ''' </summary>
    Public Sub display()
        dibuja_EL_MUNDO()

    End Sub

    Public Sub set_numero_de_identificacion(ByVal index As Integer)
        numero_de_identificacion = index
    End Sub

    ''' <summary>
    ''' Draws each active microphone's image as two-point line loops in the microphone's RGB color.
    ''' actualizar_puntos is called first so the segments reflect the microphone's current pose.
    ''' </summary>
    Public Sub dibuja_microfonos()
        Dim p, p1 As New punto3d
        Dim c As Color

        GL.Color3(Color.Black)
        GL.LineWidth(2)

        ' Microphone, speaker and plane arrays are walked from index 1 up to and including their
        ' count.
        For i As Integer = 1 To project.numeroDeMics Step 1
            If project.mic(i).estado = True Then
                project.mic(i).image.actualizar_puntos()

                GL.Color3(Color.Black)
                GL.LineWidth(2)

                c = Color.FromArgb(project.mic(i).colorR, project.mic(i).colorG, project.mic(i).colorB)
                GL.Color3(c)

                GL.LineWidth(2)

                ' Each segment gets its own Begin/End pair and is converted to GL orientation
                ' vertex by vertex.
                For j As Integer = 1 To project.mic(i).image.numero_de_lineas Step 1
                    GL.Begin(PrimitiveType.LineLoop)
                    p = punto3d_a_orientacion_open_gl(project.mic(i).image.linea(j).p1)
                    p1 = punto3d_a_orientacion_open_gl(project.mic(i).image.linea(j).p2)

                    GL.Vertex3(p.x, p.y, p.z)
                    GL.Vertex3(p1.x, p1.y, p1.z)
                    GL.End()
                Next
            End If
        Next
    End Sub


    ''' <summary>
    ''' Draws the three axes with one half of each at width 1.5 and the other at 1, so direction can
    ''' be read on screen. In project terms the thicker halves are +x (red), +z up (blue, GL +y) and
    ''' +y (green, GL -z).
    ''' </summary>
    Public Sub dibuja_los_ejes()
        'Dibuja los ejes
        GL.LineWidth(1)

        ' The X and Z axes sit at y = 0.01, just above the floor quad at y = 0. Under the Less
        ' depth test, lines exactly on the floor would be hidden wherever the floor had already
        ' been drawn.
        GL.LineWidth(1)
        GL.Color3(Color.Red)
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(-100, 0.01, 0)
        GL.Vertex3(0, 0.01, 0)
        GL.End()

        GL.LineWidth(1.5)

        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(0, 0.01, 0)
        GL.Vertex3(100, 0.01, 0)
        GL.End()

        GL.LineWidth(1)
        GL.Color3(Color.Blue)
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
        GL.Color3(Color.Green)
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

    Public Sub dibuja_el_mundo_loco()

    End Sub

    ''' <summary>
    ''' Paints a vertical gradient from the top of the window down to the horizon row q. That row is
    ''' where the ground plane y = 0 crosses the screen, found by unprojecting two window corners
    ''' and intersecting the line through them with the plane.
    ''' </summary>
    Public Sub dibuja_cielo()
        Dim q As Single, z1 As Single, z2 As Single
        Dim punto_pantalla As New Vector2

        punto_pantalla = New Vector2(0, 0)
        Dim p1, p2, dir As Vector3d
        ' Util.ScreenToWorld is called with depth 1 for both corners (0, 0) and (Width, Height),
        ' giving two points whose difference dir defines the line.
        p1 = Util.ScreenToWorld(punto_pantalla, 1)

        punto_pantalla = New Vector2(Me.Width, Me.Height)
        p2 = Util.ScreenToWorld(punto_pantalla, 1)

        dir = p2 - p1

        ' Solves p1 + t·dir for Y = 0, so t = -p1.Y / dir.Y. z1 and z2 are the X and Z of that
        ' ground point.
        z1 = CSng(p1.X - p1.Y * dir.X / dir.Y)
        z2 = CSng(p1.Z - p1.Y * dir.Z / dir.Y)

        Dim vec3 As New Vector3(z1, 0, z2)
        Dim screenPoint As Vector2 = Util.WorldToScreen(vec3)
        ' Screen Y from WorldToScreen is flipped with Height - Y to match the top-left origin of
        ' the Ortho projection set below.
        q = Height - screenPoint.Y

        ' turn on a 2d projection matrix with the dimensions (Width x Height):
        GL.MatrixMode(MatrixMode.Modelview)
        ' Both matrices are pushed so the 3D camera and perspective survive the temporary 2D
        ' setup. They are popped in reverse order afterwards.
        GL.PushMatrix()
        GL.LoadIdentity()
        GL.MatrixMode(MatrixMode.Projection)
        GL.PushMatrix()
        GL.LoadIdentity()
        ' Bottom and top are swapped, so y = 0 is the top edge and q counts down from there in
        ' pixels.
        GL.Ortho(0, Me.Width, Me.Height, 0, 0, 1)

        ' draw background color blur
        GL.DepthMask(False)
        ' The top two vertices carry the deeper blue and the two at row q carry the paler color.
        ' Smooth shading blends between them.
        GL.Begin(PrimitiveType.Quads)
        GL.Color4(Convert.d_255(102), Convert.d_255(180), Convert.d_255(255), 1.0)
        GL.Vertex2(0.0, 0.0)
        GL.Vertex2(Me.Width, 0.0)
        GL.Color4(Convert.d_255(200), Convert.d_255(220), Convert.d_255(247), 1.0)
        GL.Vertex2(Me.Width, q)
        GL.Vertex2(0, q)
        GL.End()
        ' Depth writes were off while the quad was drawn, so the sky leaves the cleared depth of
        ' 1.0 and everything drawn later still passes the Less test over it.
        GL.DepthMask(True)

        ' restore original state
        GL.PopMatrix()
        ' The projection matrix is popped first, while still in projection mode, then the mode
        ' switches back to modelview for its pop. This leaves the modelview mode current for later
        ' drawing.
        GL.MatrixMode(MatrixMode.Modelview)
        GL.PopMatrix()

    End Sub

    ''' <summary>
    ''' Order matters. The sky must come first because it writes no depth, and the grid, axes,
    ''' audience outlines and line drawing then draw over it.
    ''' </summary>
    Public Sub dibuja_EL_MUNDO()
        dibuja_cielo()
        dibuja_grilla()
        dibuja_los_ejes()

        dibuja_audiencias()
        dibuja_dibujo()
    End Sub

    ''' <summary>
    ''' Returns the level in dB at a project-space point. It averages the combined speaker magnitude
    ''' over a set of ISO band indices chosen by ancho_de_banda. With no As clause the result is
    ''' Object, and callers convert it with CType. Example with two speakers of amplitude 1: in
    ''' phase and with fase_activada, the magnitude 2 gives 20·log10 2 ≈ 6.02 dB; opposite phases
    ''' give 0 and Log10 returns negative infinity; without phase the sum 2 gives 10·log10 2 ≈ 3.01
    ''' dB.
    ''' </summary>
    Private Function calcula_spl_en(ByVal p1 As punto3d, ByVal f1 As Double)
        Dim spl_sum_en_amplitud, spl_sum_total_en_amplitud As Double
        Dim spl_final As Double
        Dim suma_seno As Double = 0
        Dim suma_coseno As Double = 0
        Dim frecuencias_amplis() As Double
        Dim numeros_de_frecuencia_iso(), numero_de_frecuencia_int As Integer
        Dim extra_i As Integer
        Dim p As New punto3d

        p.x = p1.x
        p.y = p1.y
        p.z = p1.z

        spl_sum_total_en_amplitud = 0

        ' There are eleven slots (0..10); at most nine are used, in the Z-weighting case.
        ReDim frecuencias_amplis(10)
        ReDim numeros_de_frecuencia_iso(10)

        ' The ISO band index of f1 becomes entry 0. The bandwidth cases add neighboring indices as
        ' ±1 for one octave and ±1, ±2 for two octaves.
        numero_de_frecuencia_int = CType(Constantes.get_numero_de_frecuencia_iso(f1), Integer)

        frecuencias_amplis(0) = f1
        numeros_de_frecuencia_iso(0) = numero_de_frecuencia_int

        extra_i = 0

        ' extra_i is the last used index, so the loop below covers extra_i + 1 bands: 1, 3, 5 or
        ' 9.
        If ancho_de_banda = Constantes.ANCHO_BANDA_TERCIO_OCTAVA Then
            extra_i = 0
        ElseIf ancho_de_banda = Constantes.ANCHO_BANDA_UNA_OCTAVA Then
            extra_i = 2
            frecuencias_amplis(1) = Constantes.get_frecuencia_iso(numero_de_frecuencia_int - 1)
            frecuencias_amplis(2) = Constantes.get_frecuencia_iso(numero_de_frecuencia_int + 1)
            numeros_de_frecuencia_iso(1) = numeros_de_frecuencia_iso(0) - 1
            numeros_de_frecuencia_iso(2) = numeros_de_frecuencia_iso(0) + 1

        ElseIf ancho_de_banda = Constantes.ANCHO_BANDA_DOS_OCTAVAS Then
            extra_i = 4
            frecuencias_amplis(1) = Constantes.get_frecuencia_iso(numero_de_frecuencia_int - 1)
            frecuencias_amplis(2) = Constantes.get_frecuencia_iso(numero_de_frecuencia_int + 1)
            frecuencias_amplis(3) = Constantes.get_frecuencia_iso(numero_de_frecuencia_int - 2)
            frecuencias_amplis(4) = Constantes.get_frecuencia_iso(numero_de_frecuencia_int + 2)
            numeros_de_frecuencia_iso(1) = numeros_de_frecuencia_iso(0) - 1
            numeros_de_frecuencia_iso(2) = numeros_de_frecuencia_iso(0) + 1
            numeros_de_frecuencia_iso(3) = numeros_de_frecuencia_iso(0) - 2
            numeros_de_frecuencia_iso(4) = numeros_de_frecuencia_iso(0) + 2

        ElseIf ancho_de_banda = Constantes.ANCHO_BANDA_PONDERACION_Z Then
            extra_i = 8
            ' Z weighting replaces entry 0 as well, so f1 has no effect in this case and nine
            ' fixed frequencies are used instead.
            frecuencias_amplis(0) = 100
            frecuencias_amplis(1) = 200
            frecuencias_amplis(2) = 400
            frecuencias_amplis(3) = 800
            frecuencias_amplis(4) = 1600
            frecuencias_amplis(5) = 2000
            frecuencias_amplis(6) = 3150
            frecuencias_amplis(7) = 6300
            frecuencias_amplis(8) = 12500

            numeros_de_frecuencia_iso(0) = CType(Constantes.get_numero_de_frecuencia_iso(frecuencias_amplis(0)), Integer)
            numeros_de_frecuencia_iso(1) = CType(Constantes.get_numero_de_frecuencia_iso(frecuencias_amplis(1)), Integer)
            numeros_de_frecuencia_iso(2) = CType(Constantes.get_numero_de_frecuencia_iso(frecuencias_amplis(2)), Integer)
            numeros_de_frecuencia_iso(3) = CType(Constantes.get_numero_de_frecuencia_iso(frecuencias_amplis(3)), Integer)
            numeros_de_frecuencia_iso(4) = CType(Constantes.get_numero_de_frecuencia_iso(frecuencias_amplis(4)), Integer)
            numeros_de_frecuencia_iso(5) = CType(Constantes.get_numero_de_frecuencia_iso(frecuencias_amplis(5)), Integer)
            numeros_de_frecuencia_iso(6) = CType(Constantes.get_numero_de_frecuencia_iso(frecuencias_amplis(6)), Integer)
            numeros_de_frecuencia_iso(7) = CType(Constantes.get_numero_de_frecuencia_iso(frecuencias_amplis(7)), Integer)
            numeros_de_frecuencia_iso(8) = CType(Constantes.get_numero_de_frecuencia_iso(frecuencias_amplis(8)), Integer)
        End If

        For ii As Integer = 0 To extra_i Step 1
            For i As Integer = 1 To project.numeroDeSpeakers Step 1
                f1 = frecuencias_amplis(ii)

                If project.speaker(i).estado = True Then
                    ' calcula_spl_3d_rapido receives the band index, not the frequency. The
                    ' amplitud and angulo_de_fase it leaves on the speaker are read right after.
                    project.speaker(i).calcula_spl_3d_rapido(p, numeros_de_frecuencia_iso(ii), fase_activada)

                    ' The coherent path adds each speaker as a vector (amplitude·cos,
                    ' amplitude·sin). The magnitude below then includes cancellation between
                    ' speakers.
                    If fase_activada = True Then
                        suma_coseno = suma_coseno + _
                        (project.speaker(i).amplitud * Math.Cos(project.speaker(i).angulo_de_fase))

                        suma_seno = suma_seno + _
                        (project.speaker(i).amplitud * Math.Sin(project.speaker(i).angulo_de_fase))
                    Else
                        ' Without phase the magnitudes simply add, and suma_seno stays 0, so the
                        ' square root below returns suma_coseno unchanged.
                        suma_coseno = suma_coseno + project.speaker(i).amplitud
                        suma_seno = 0
                    End If
                End If
            Next

            ' Adds this band's magnitude. Both sums are then reset so the next band starts from
            ' zero.
            spl_sum_total_en_amplitud = spl_sum_total_en_amplitud + Math.Sqrt(suma_seno * suma_seno + suma_coseno * suma_coseno)

            suma_seno = 0
            suma_coseno = 0
        Next

        ' Plain mean over the bands. For one octave, three band magnitudes are divided by 3.
        spl_sum_en_amplitud = spl_sum_total_en_amplitud / (extra_i + 1)

        If fase_activada = True Then
            spl_final = 20.0 * Math.Log10(spl_sum_en_amplitud)
        Else
            spl_final = 10.0 * Math.Log10(spl_sum_en_amplitud)
        End If

        Return spl_final

    End Function

    ''' <summary>
    ''' Same SPL computation as Calcula_campo_sonoro, but the mesh is rebuilt for each active plane
    ''' at the HD cell size and each cell is drawn at once, with nothing stored. The elapsed time
    ''' and polygon count end up in cadena_de_infor.
    ''' </summary>
    Private Sub genera_y_pinta_simulacion_hd()
        Dim cuadrilatero As Cuadrilatero_de_malla
        Dim punto_central As punto3d
        Dim contador As Integer = 0
        Dim planito As Malla_de_spl
        Dim spl As Double
        Dim num_cua_hor, num_cua_ver As Integer
        Dim cadena_de_infor As String
        Dim reloj As Stopwatch = Stopwatch.StartNew
        Dim ancho_max As Double
        Dim c As Color


        'Inicializacion de variables
        cuadrilatero = New Cuadrilatero_de_malla
        punto_central = New punto3d
        contador = 0
        planito = New Malla_de_spl

        For i As Integer = 1 To Me.project.numeroDeSpeakers Step 1
            If project.speaker(i).estado = True Then
                ' Speaker generator constants depend on fase_activada. They are computed once per
                ' run here, before the many per-point calcula_spl_3d_rapido calls.
                project.speaker(i).calcula_constantes_para_generador(Me.fase_activada)
            End If
        Next

        For j As Integer = 1 To Me.project.numeroDePlanos Step 1
            If project.plano(j).estado = True Then
                planito = New Malla_de_spl

                ' Plane corners 6, 4, 5 and 3 map to the top-left, top-right, bottom-left and
                ' bottom-right of the mesh. dibuja_audiencias draws its outline from the same four
                ' points.
                planito.p_izquierdo_superior = project.plano(j).p(6)
                planito.p_derecho_superior = project.plano(j).p(4)
                planito.p_izquierdo_inferior = project.plano(j).p(5)
                planito.p_derecho_inferior = project.plano(j).p(3)


                ' The horizontal cell count uses the larger of the two widths.
                ancho_max = project.plano(j).ancho2


                If project.plano(j).ancho1 > project.plano(j).ancho2 Then
                    ancho_max = project.plano(j).ancho1
                End If

                ' Counts are rounded. For example, a width of 10 and a length of 6 with an HD cell
                ' size of 0.5 request 20 × 12 cells.
                num_cua_hor = CType(Math.Round(ancho_max / Config.Ancho_de_cuadrilatero_HD), Integer)
                num_cua_ver = CType(Math.Round(project.plano(j).L / Config.Ancho_de_cuadrilatero_HD), Integer)

                planito.cambia_resolucion(num_cua_hor, num_cua_ver)
                planito.actualiza_malla()

                ' Cells run from 1 to numero_de_x - 1 and 1 to numero_de_y - 1. Index 0 and the
                ' last index are never visited.
                For k As Integer = 1 To planito.numero_de_x - 1 Step 1
                    For l As Integer = 1 To planito.numero_de_y - 1 Step 1
                        contador = contador + 1

                        ' SPL is sampled only at the cell center, so the whole cell gets one flat
                        ' color.
                        punto_central = planito.cuadrilatero(k, l).punto_central

                        spl = CType(calcula_spl_en(punto_central, Me.frecuencia_f1), Double)

                        c = Colores_de_spl.get_color_from_spl(spl)

                        GL.Color3(c)
                        GL.Begin(PrimitiveType.Polygon)

                        ' This does the same (x, z, -y) swap as punto3d_a_orientacion_open_gl,
                        ' written inline into a reused Cuadrilatero_de_malla.
                        For ll As Integer = 1 To 4 Step 1
                            cuadrilatero.p(ll).x = planito.cuadrilatero(k, l).p(ll).x
                            cuadrilatero.p(ll).y = planito.cuadrilatero(k, l).p(ll).z
                            cuadrilatero.p(ll).z = -planito.cuadrilatero(k, l).p(ll).y

                            GL.Vertex3(cuadrilatero.p(ll).x, cuadrilatero.p(ll).y, cuadrilatero.p(ll).z)
                        Next

                        GL.End()


                    Next l
                Next k
            End If
        Next j

        cadena_de_infor = "Generated in: " + reloj.ElapsedMilliseconds.ToString & " ms./polygons: " + contador.ToString

    End Sub


    ''' <summary>
    ''' Draws each active plane's stored mesh, coloring each cell from cuadriculas(j)(k, l).
    ''' Calcula_campo_sonoro must have filled those grids for the same mesh sizes first, or the
    ''' lookup will find no array or an index out of range. All cells of one plane go into a single
    ''' Quads batch.
    ''' </summary>
    Public Sub pinta_spl_en_audiencias()
        Dim cuadrilatero As Cuadrilatero_de_malla
        Dim pp As punto3d
        Dim contador As Integer = 0
        Dim planito As Malla_de_spl
        Dim c As Color
        Dim res_sobel As Boolean

        cuadrilatero = New Cuadrilatero_de_malla
        pp = New punto3d
        contador = 0

        ' res_sobel is True only when the configured cell width is below 1.
        If Config.Ancho_de_cuadrilatero < 1 Then
            res_sobel = True
        Else
            res_sobel = False
        End If


        planito = New Malla_de_spl

        For j As Integer = 1 To Me.project.numeroDePlanos Step 1
            If project.plano(j).estado = True Then
                ' Uses the mesh the plane already holds, not a rebuilt one, so its size must match
                ' the one Calcula_campo_sonoro used.
                planito = project.plano(j).malla
                GL.Begin(PrimitiveType.Quads)
                For k As Integer = 1 To planito.numero_de_x - 1 Step 1
                    For l As Integer = 1 To planito.numero_de_y - 1 Step 1
                        contador = contador + 1

                        ' The stored value is a color index, turned into a Color only at draw
                        ' time.
                        c = Colores_de_spl.get_color_from_indice_de_color(cuadriculas(j)(k, l))

                        GL.Color3(c)

                        For ll As Integer = 1 To 4 Step 1
                            cuadrilatero.p(ll).x = planito.cuadrilatero(k, l).p(ll).x
                            cuadrilatero.p(ll).y = planito.cuadrilatero(k, l).p(ll).z
                            cuadrilatero.p(ll).z = -planito.cuadrilatero(k, l).p(ll).y

                            GL.Vertex3(cuadrilatero.p(ll).x, cuadrilatero.p(ll).y, cuadrilatero.p(ll).z)
                        Next
                    Next l
                Next k
                GL.End()
            End If
        Next j

    End Sub

    ''' <summary>
    ''' One grid of color indices per plane number. Slots 0..200 exist, and planes use 1-based
    ''' numbers.
    ''' </summary>
    Dim cuadriculas(200)(,) As Integer

    ''' <summary>
    ''' Computes the SPL at each mesh cell center of every active plane and stores only the color
    ''' index in cuadriculas(j). The coloring can then be redrawn by pinta_spl_en_audiencias without
    ''' recomputing the field.
    ''' </summary>
    Public Sub Calcula_campo_sonoro()
        Dim cuadrilatero As Cuadrilatero_de_malla
        Dim punto_central As punto3d
        Dim contador As Integer = 0
        Dim planito As Malla_de_spl
        Dim spl As Double
        Dim cadena_de_infor As String
        Dim reloj As Stopwatch = Stopwatch.StartNew
        Dim c As Color
        Dim cuadricula(,) As Integer

        'Inicializacion de variables
        cuadrilatero = New Cuadrilatero_de_malla
        punto_central = New punto3d
        contador = 0
        planito = New Malla_de_spl

        For i As Integer = 1 To Me.project.numeroDeSpeakers Step 1
            If project.speaker(i).estado = True Then
                project.speaker(i).calcula_constantes_para_generador(Me.fase_activada)
            End If
        Next

        For j As Integer = 1 To Me.project.numeroDePlanos Step 1
            If project.plano(j).estado = True Then
                ' Reads the plane's existing mesh. Its numero_de_x and numero_de_y set the grid
                ' size.
                planito = project.plano(j).malla

                'Limpiamos la cuadricula
                ReDim cuadricula(planito.numero_de_x, planito.numero_de_y)
                ' ReDim without Preserve creates a new zero-filled array of (numero_de_x + 1) ×
                ' (numero_de_y + 1). Cells not visited by the loops stay 0.
                cuadriculas(j) = cuadricula

                For k As Integer = 1 To planito.numero_de_x - 1 Step 1
                    For l As Integer = 1 To planito.numero_de_y - 1 Step 1
                        contador = contador + 1

                        punto_central = planito.cuadrilatero(k, l).punto_central

                        spl = CType(calcula_spl_en(punto_central, Me.frecuencia_f1), Double)

                        c = Colores_de_spl.get_color_from_spl(spl)

                        ' The only lasting result of the loop. The Color computed just above is
                        ' not stored.
                        cuadriculas(j)(k, l) = CType(Colores_de_spl.get_indice_de_color_from_spl(spl), Integer)

                    Next l
                Next k

            End If
        Next j

        cadena_de_infor = "Generated in: " + reloj.ElapsedMilliseconds.ToString & " ms./polygons: " + contador.ToString

    End Sub

    ''' <summary>
    ''' Draws the project's line drawing in gray when it is switched on. All segments share one
    ''' Lines batch, so each pair of vertices is a separate segment. The line count and elapsed time
    ''' go into info.
    ''' </summary>
    Private Sub dibuja_dibujo()
        Dim p, p1 As punto3d
        Dim reloj As Stopwatch = Stopwatch.StartNew
        Dim info As String

        GL.Color3(Color.Gray)
        GL.LineWidth(1)

        p = New punto3d
        p1 = New punto3d

        ' When the drawing is off, no geometry is sent, but info is still built.
        If project.dibujo.isOn() Then
            GL.Begin(PrimitiveType.Lines)

            For j As Integer = 1 To project.dibujo.numero_de_lineas Step 1

                p = punto3d_a_orientacion_open_gl(project.dibujo.linea(j).p1)
                p1 = punto3d_a_orientacion_open_gl(project.dibujo.linea(j).p2)

                GL.Vertex3(p.x, p.y, p.z)
                GL.Vertex3(p1.x, p1.y, p1.z)
            Next


            GL.End()
        End If


        info = project.dibujo.numero_de_lineas.ToString & " lines in " + reloj.ElapsedMilliseconds.ToString & " ms"

    End Sub

    ''' <summary>
    ''' Draws, for each active plane, a black outline through corners 5, 3, 4, 6 and a red cross
    ''' from points 7–8 and 9–10, all converted inline to (x, z, -y).
    ''' </summary>
    Private Sub dibuja_audiencias()

        For j As Integer = 1 To Me.project.numeroDePlanos Step 1

            If project.plano(j).estado = True Then
                GL.Color3(Convert.d_255(152), Convert.d_255(251), Convert.d_255(152))

                'dibuja lineas de contorno
                GL.Color3(0, 0, 0)
                ' LineLoop closes back to p(5), so four vertices give the full outline.
                GL.LineWidth(2)
                GL.Begin(PrimitiveType.LineLoop)
                GL.Vertex3(project.plano(j).p(5).x, project.plano(j).p(5).z, -project.plano(j).p(5).y)
                GL.Vertex3(project.plano(j).p(3).x, project.plano(j).p(3).z, -project.plano(j).p(3).y)

                GL.Vertex3(project.plano(j).p(4).x, project.plano(j).p(4).z, -project.plano(j).p(4).y)
                GL.Vertex3(project.plano(j).p(6).x, project.plano(j).p(6).z, -project.plano(j).p(6).y)
                GL.End()
                'FIN dibuja lineas de contorno


                '//////CRUZ DE LAS AUDIENCIAS
                GL.Color3(Color.Red)
                GL.LineWidth(4)

                ' Each two-vertex LineLoop draws a single segment, and the two segments form the
                ' cross.
                GL.Begin(PrimitiveType.LineLoop)
                GL.Vertex3(project.plano(j).p(7).x, project.plano(j).p(7).z, -project.plano(j).p(7).y)
                GL.Vertex3(project.plano(j).p(8).x, project.plano(j).p(8).z, -project.plano(j).p(8).y)
                GL.End()

                GL.Begin(PrimitiveType.LineLoop)
                GL.Vertex3(project.plano(j).p(9).x, project.plano(j).p(9).z, -project.plano(j).p(9).y)
                GL.Vertex3(project.plano(j).p(10).x, project.plano(j).p(10).z, -project.plano(j).p(10).y)
                GL.End()
                '////**FIN*******CRUZ DE LAS AUDIENCIAS*******

            End If
        Next

        ' Resets the width to 1 so the width of 4 used for the cross does not carry into later
        ' drawing.
        GL.LineWidth(1)
    End Sub

    ''' <summary>
    ''' Returns at once when Config.grilla_encendida is False. Otherwise it draws a 100 × 100 floor
    ''' quad at GL y = 0 and a line grid from -50 to 50 every 10 units.
    ''' </summary>
    Private Sub dibuja_grilla()
        Dim h, m, i, l As Double, v_d As Integer
        Dim linea1 As punto3d, linea2 As punto3d

        'pinta Suelo
        If Config.grilla_encendida.Equals(False) Then Exit Sub
        ' The floor is given directly in GL coordinates, so it lies in the x–z plane.
        GL.Color3(Convert.d_255(176), Convert.d_255(226), Convert.d_255(255))

        GL.Begin(PrimitiveType.Quads)
        GL.Vertex3(-50, 0, -50)
        GL.Vertex3(-50, 0, 50)
        GL.Vertex3(50, 0, 50)
        GL.Vertex3(50, 0, -50)
        GL.End()
        'fin pinta suelo

        Dim imagen_grilla As New ImagenAntigua
        ' The grid is built in project coordinates with z = 0, half-extent h = 50 and spacing m =
        ' 10. Each of the four loops adds 6 lines, for 24 in total, and the lines through 0 are
        ' added twice.
        h = 50
        m = 10
        v_d = 0
        'pinta entre 0 y 50 el eje x
        For i = 0 To h Step m
            v_d = v_d + 1
            imagen_grilla.linea(v_d).vertice1.x = i
            imagen_grilla.linea(v_d).vertice1.y = -h
            imagen_grilla.linea(v_d).vertice1.z = 0
            imagen_grilla.linea(v_d).vertice2.x = i
            imagen_grilla.linea(v_d).vertice2.y = h
            imagen_grilla.linea(v_d).vertice2.z = 0
        Next

        'pinta entre 0 y -50 en reversa el eje x
        For i = 0 To -h Step -m
            v_d = v_d + 1
            imagen_grilla.linea(v_d).vertice1.x = i
            imagen_grilla.linea(v_d).vertice1.y = -h
            imagen_grilla.linea(v_d).vertice1.z = 0
            imagen_grilla.linea(v_d).vertice2.x = i
            imagen_grilla.linea(v_d).vertice2.y = h
            imagen_grilla.linea(v_d).vertice2.z = 0
        Next

        'pinta entre 0 y 50
        For l = 0 To h Step m
            v_d = v_d + 1
            imagen_grilla.linea(v_d).vertice1.x = -h
            imagen_grilla.linea(v_d).vertice1.y = l
            imagen_grilla.linea(v_d).vertice1.z = 0
            imagen_grilla.linea(v_d).vertice2.x = h
            imagen_grilla.linea(v_d).vertice2.y = l
            imagen_grilla.linea(v_d).vertice2.z = 0
        Next

        'pinta entre 0 y -50 en reversa
        For i = 0 To -h Step -m
            v_d = v_d + 1
            imagen_grilla.linea(v_d).vertice1.x = -h
            imagen_grilla.linea(v_d).vertice1.y = i
            imagen_grilla.linea(v_d).vertice1.z = 0
            imagen_grilla.linea(v_d).vertice2.x = h
            imagen_grilla.linea(v_d).vertice2.y = i
            imagen_grilla.linea(v_d).vertice2.z = 0
        Next

        ' Records how many lines were filled so the draw loop stops there.
        imagen_grilla.numero_de_lineas = v_d

        ' pinta las lineas
        linea1 = New punto3d
        linea2 = New punto3d

        GL.Color3(Color.Gray)
        GL.LineWidth(2)

        For j As Integer = 1 To imagen_grilla.numero_de_lineas Step 1

            GL.Begin(PrimitiveType.Lines)

            linea1 = punto3d_a_orientacion_open_gl(imagen_grilla.linea(j).vertice1)
            linea2 = punto3d_a_orientacion_open_gl(imagen_grilla.linea(j).vertice2)
            ' After conversion y is the project z, which is 0, the same as the floor. Raising it
            ' to 0.001 keeps the lines from failing the Less depth test against the floor quad
            ' drawn just before.
            linea1.y = 0.001
            linea2.y = 0.001

            GL.Vertex3(linea1.x, linea1.y, linea1.z)
            GL.Vertex3(linea2.x, linea2.y, linea2.z)

            GL.End()
        Next

    End Sub

    ''' <summary>
    ''' Draws each active speaker as dark-blue filled faces, then gray outlines of the same faces,
    ''' and optionally a laser line along its aiming vector.
    ''' </summary>
    Private Sub dibuja_speakers()
        Dim p0, p2, p4 As New punto3d
        Dim linea_laser As New Linea

        ' The laser's end point is the speaker location plus 100 times p_vector_laser.
        Dim longitud_laser As Double = 100

        For j As Integer = 1 To Me.project.numeroDeSpeakers Step 1
            If project.speaker(j).estado = True Then
                GL.Color3(0.0F, 0.0F, 0.2F)
                project.speaker(j).actualizar_wireframe()

                ' actualizar_wireframe runs first so the faces reflect the speaker's current
                ' position and orientation.
                For k As Integer = 1 To project.speaker(j).forma.numero_de_caras Step 1
                    GL.Begin(PrimitiveType.Polygon)
                    For m As Integer = 1 To project.speaker(j).forma.cara(k).numero_de_vertices Step 1
                        p0 = punto3d_a_orientacion_open_gl(project.speaker(j).forma.cara(k).p(m))
                        GL.Vertex3(p0.x, p0.y, p0.z)
                    Next
                    GL.End()
                Next

                ' The outline pass reuses the face vertices, so the edges sit on the filled
                ' polygons.
                GL.Color3(Color.Gray)

                GL.LineWidth(2)
                For k As Integer = 1 To project.speaker(j).forma.numero_de_caras Step 1
                    GL.Begin(PrimitiveType.LineLoop)

                    For m As Integer = 1 To project.speaker(j).forma.cara(k).numero_de_vertices Step 1
                        p0 = punto3d_a_orientacion_open_gl(project.speaker(j).forma.cara(k).p(m))
                        GL.Vertex3(p0.x, p0.y, p0.z)
                    Next

                    ' LineLoop already closes each face. Repeating the first vertex only adds a
                    ' zero-length final segment.
                    p0 = punto3d_a_orientacion_open_gl(project.speaker(j).forma.cara(k).p(1))
                    GL.Vertex3(p0.x, p0.y, p0.z)

                    GL.End()

                Next

                ' Both laser end points are computed in project coordinates and converted only
                ' afterwards.
                If Config.laserEnabled = True Then
                    linea_laser.p1.x = project.speaker(j).forma.ubicacion.x
                    linea_laser.p1.y = project.speaker(j).forma.ubicacion.y
                    linea_laser.p1.z = project.speaker(j).forma.ubicacion.z

                    linea_laser.p2.x = project.speaker(j).forma.ubicacion.x + (project.speaker(j).forma.p_vector_laser.x) * longitud_laser
                    linea_laser.p2.y = project.speaker(j).forma.ubicacion.y + (project.speaker(j).forma.p_vector_laser.y) * longitud_laser
                    linea_laser.p2.z = project.speaker(j).forma.ubicacion.z + (project.speaker(j).forma.p_vector_laser.z) * longitud_laser

                    linea_laser.p1 = punto3d_a_orientacion_open_gl(linea_laser.p1)
                    linea_laser.p2 = punto3d_a_orientacion_open_gl(linea_laser.p2)

                    GL.Begin(PrimitiveType.Lines)
                    GL.Vertex3(linea_laser.p1.x, linea_laser.p1.y, linea_laser.p1.z)
                    GL.Vertex3(linea_laser.p2.x, linea_laser.p2.y, linea_laser.p2.z)
                    GL.End()
                End If


            End If
        Next
    End Sub


    ''' <summary>
    ''' Prints a fixed label at world point (-50, 0, -50) and a second line with its screen
    ''' coordinates. The vertex is already in GL order, so it is not passed through
    ''' punto3d_a_orientacion_open_gl.
    ''' </summary>
    Public Sub DrawText()
        QFont.InvalidateViewport()
        ' The font is loaded from Fonts/arial.ttf on every call and disposed at the end.
        Dim font_audiencia As New QFont("Fonts/arial.ttf", 10)
        Dim vertex As Vector3
        Dim Screen As Vector2

        ' Screen Y is flipped with Height - Y for QFont's top-left-origin printing, as in
        ' dibuja_cielo.
        vertex = New Vector3(-50, 0.0, -50)
        Screen = Util.WorldToScreen(vertex)

        ' map to current glControl size (where Width = glControl.Width and Height = glControl.Height):
        Screen.Y = Height - Screen.Y

        ' The push and pop around the QFont Begin/End pairs keep the translations used for placing
        ' text out of the 3D modelview matrix.
        GL.PushMatrix()

        ' adjust font color
        font_audiencia.Options.Colour = Color.Black

        'Begin and End after push matrix
        QFont.Begin()
        GL.Translate(Screen.X, Screen.Y, 0)
        font_audiencia.Print("(-50,hooola 0, -50)")
        QFont.End()

        ' draw top
        QFont.Begin()
        GL.Translate(10, 10, 0)
        font_audiencia.Print("Conversion (" + Screen.X.ToString + " , " + Screen.Y.ToString + ")")
        QFont.End()
        GL.PopMatrix()
        ' Texture2D is disabled after printing so the untextured geometry drawn next is not
        ' textured by the font.
        GL.Disable(EnableCap.Texture2D)
        font_audiencia.Dispose()
    End Sub

    ''' <summary>
    ''' Returns a new point (x, z, -y), leaving the input unchanged. For example, (1, 2, 3) becomes
    ''' (1, 3, -2). The return type is Object, and callers assign it to punto3d under Option Strict
    ''' Off.
    ''' </summary>
    Public Function punto3d_a_orientacion_open_gl(ByVal p_ As punto3d)
        Dim p As New punto3d

        p.x = p_.x
        p.y = p_.z
        p.z = -p_.y

        Return p
    End Function

    ''' <summary>
    ''' Prints text of size tamaño at a project-space point. The point is converted to GL
    ''' orientation, projected to the screen and flipped to a top-left origin before printing.
    ''' </summary>
    Public Sub escribeTextoEn(ByVal texto As String, ByVal p_ As punto3d, ByVal tamaño As Single)

        Dim font_audiencia As New QFont("Fonts/arial.ttf", tamaño)
        Dim vertex As Vector3
        Dim Screen As Vector2
        Dim p As New punto3d

        p = CType(punto3d_a_orientacion_open_gl(p_), punto3d)

        vertex = New Vector3(CSng(p.x), CSng(p.y), CSng(p.z))
        Screen = Util.WorldToScreen(vertex)

        ' map to current glControl size (where Width = glControl.Width and Height = glControl.Height):
        Screen.Y = Height - Screen.Y

        GL.PushMatrix()

        'Begin and End after push matrix
        QFont.Begin()
        GL.Translate(Screen.X, Screen.Y, 0)
        font_audiencia.Print(texto)

        QFont.End()
        GL.PopMatrix()
        GL.Disable(EnableCap.Texture2D)
        font_audiencia.Dispose()
    End Sub

    ''' <summary>
    ''' Marks the control as loaded, which allows OnPaint and OnResize to start issuing GL calls.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        Cargado = True
    End Sub

    Private Sub on_paint()

    End Sub

    ''' <summary>
    ''' Full frame: MakeCurrent, clear, camera, scene, swap. VSync is set on every paint before
    ''' SwapBuffers.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        ' Paints before OnLoad are ignored.
        If Cargado = False Then Exit Sub
        If Not UnaVez Then
            Init()
            SetupView()
            UnaVez = True
        End If

        ' The context is made current before clearing so the GL calls go to this control.
        MakeCurrent()
        GL.Clear(ClearBufferMask.ColorBufferBit)                         ' Clear Screen
        GL.Clear(ClearBufferMask.DepthBufferBit)                         ' Clear Depth Buffer


        ' The camera matrix is rebuilt every frame because mouse handlers and animations change
        ' camara between paints.
        SetupCamera()
        QuickFont.QFont.InvalidateViewport()
        display()

        VSync = (True)
        SwapBuffers()

    End Sub

    Private Sub mouse_enter()

    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter

    End Sub

    Private Sub al_redimensionar()

    End Sub

    ''' <summary>
    ''' Rebuilds the projection and viewport for the new size. QFont's viewport is invalidated so
    ''' its text placement follows the new size.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        If (Cargado = False) Then Exit Sub

        ' MakeCurrent comes first so SetupView acts on this control's context.
        MakeCurrent()
        SetupView()

        QFont.InvalidateViewport()

    End Sub

    ''' <summary>
    ''' Stores the press position as the drag anchor.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        punto_apretado.X = e.X
        punto_apretado.Y = e.Y

    End Sub


    ''' <summary>
    ''' Moves the camera in fixed increments. A horizontal offset beyond 10 px rotates by 5 in mode
    ''' 0 or pans otherwise, and a vertical offset beyond 20 px does the same with 2. The anchor
    ''' moves by one step per event, so a drag from x = 100 to 135 in one event gives one increment
    ''' and leaves the anchor at 110. Later moves use up the rest.
    ''' </summary>
    Private Sub mouse_arrastrando(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim num_de_pasos As Integer
        Dim ima As ImagenAntigua
        Dim pp As punto3d

        pp = New punto3d
        ima = New ImagenAntigua

        num_de_pasos = 10

        distancia_punto_apretado.X = e.X - punto_apretado.X
        distancia_punto_apretado.Y = e.Y - punto_apretado.Y

        ' The horizontal and vertical axes are tested separately, so one event can produce one
        ' step on each axis.
        If distancia_punto_apretado.X > num_de_pasos Then

            punto_apretado.X = punto_apretado.X + num_de_pasos
            If camara.getModo = 0 Then
                camara.rotar_camara_horizontalmente(5)
            Else
                camara.arrastrar_camara_horizontalmente(5)
            End If
        ElseIf (distancia_punto_apretado.X < -num_de_pasos) Then
            punto_apretado.X = punto_apretado.X - num_de_pasos
            If camara.getModo = 0 Then
                camara.rotar_camara_horizontalmente(-5)
            Else
                camara.arrastrar_camara_horizontalmente(-5)
            End If
        End If

        num_de_pasos = 20

        If distancia_punto_apretado.Y > num_de_pasos Then

            punto_apretado.Y = punto_apretado.Y + num_de_pasos
            Dim p As New punto3d
            p = punto_ojo

            If camara.getModo = 0 Then
                camara.rotar_camara_verticalmente(2)
            Else
                camara.arrastrar_camara_verticalmente(2)
            End If
        ElseIf (distancia_punto_apretado.Y < -num_de_pasos) Then
            punto_apretado.Y = punto_apretado.Y - num_de_pasos

            Dim p As New punto3d
            p = punto_ojo

            If camara.getModo = 0 Then

                camara.rotar_camara_verticalmente(-2)
            Else
                camara.arrastrar_camara_verticalmente(-2)
            End If
        End If
        ' Invalidate queues a repaint instead of painting at once, so rapid mouse moves can merge
        ' into fewer frames.
        Me.Invalidate()
    End Sub

    Private Sub mouse_moviendo_sin_clic(ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub

    Private Sub mouse_move()

    End Sub

    ''' <summary>
    ''' Drags only when the left button alone is held, since MouseButtons must equal Left exactly.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Focus is taken on every move so the control receives MouseWheel events, which Windows
        ' Forms sends to the focused control.
        Me.Focus()
        If (Control.MouseButtons = MouseButtons.Left) Then
            mouse_arrastrando(e)
        Else
            mouse_moviendo_sin_clic(e)
        End If
    End Sub

    ''' <summary>
    ''' Rotates punto_ojo about the vertical axis through rotar_punto_horizontalmente. It changes
    ''' only punto_ojo. z is kept, and the camera used by SetupCamera is not updated here.
    ''' </summary>
    Public Sub rotar_camara_horizontalmente(ByVal angulo_a_rotar As Double)
        Dim p_actual As New punto3d
        Dim p_rotado As punto3d

        p_actual.x = punto_ojo.x
        p_actual.y = punto_ojo.y
        p_actual.z = punto_ojo.z

        p_rotado = rotar_punto_horizontalmente(p_actual, angulo_a_rotar)

        punto_ojo.x = p_rotado.x
        punto_ojo.y = p_rotado.y

    End Sub

    ''' <summary>
    ''' Rotates a project point about the z axis, keeping its horizontal radius and z. For an angle
    ''' that Calculador.radian turns into π/2, the point (0, 10, z) becomes (10, 0, z).
    ''' </summary>
    Public Function rotar_punto_horizontalmente(ByVal p__ As punto3d, ByVal angulo As Double)
        Dim alfa, dist As Double
        Dim r, angulo_rotado As Double
        Dim p_actual As New punto3d

        p_actual.x = p__.x
        p_actual.y = p__.y
        p_actual.z = p__.z

        ' A zero angle, or a point on the z axis where the bearing is undefined, returns an
        ' unchanged copy.
        If angulo = 0 Then
            Return p_actual
        End If

        If p_actual.y = 0 And p_actual.x = 0 Then
            Return p_actual
        End If

        alfa = 0

        ' The distance to (0, 0, z) is the horizontal radius, because the z values cancel.
        dist = CType(Calculador.distancia_3d(p_actual.x, p_actual.y, p_actual.z, 0, 0, p_actual.z), Double)
        r = dist

        ' Atan2(x, y) measures the bearing from +y toward +x, which matches the Sin for x and Cos
        ' for y used below.
        alfa = Math.Atan2(p_actual.x, p_actual.y)

        angulo_rotado = CType(Calculador.radian(angulo) + alfa, Double)

        p_actual.x = r * Math.Sin(angulo_rotado)
        p_actual.y = r * Math.Cos(angulo_rotado)

        Return p_actual
    End Function

    Private Sub mouse_wheel()
    End Sub

    ''' <summary>
    ''' Each wheel event moves one step whatever the size of Delta. In rotation mode it zooms, and
    ''' in the other mode it moves the camera forward or back by 1.
    ''' </summary>
    Private Sub supermousewheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        If e.Delta < 0 Then

            If camara.getModo = CamaraDeVideo.MODO_NORMAL_ROTACION Then
                camara.zoomOut()
            Else
                camara.avanzar(-1)
            End If

        ElseIf e.Delta > 0 Then
            If camara.getModo = CamaraDeVideo.MODO_NORMAL_ROTACION Then
                camara.zoomIn()
            Else
                camara.avanzar(1)
            End If

        End If

        Me.Invalidate()

    End Sub

    Private Sub mouse_clic()
    End Sub

    ''' <summary>
    ''' A click starts the camera move only when CamaraDeVideo reports a pending destination. The
    ''' move takes 20 steps over about 1000 ms.
    ''' </summary>
    Private Sub manejadorClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        If CamaraDeVideo.getHayQueIr() Then
            IrDondeHayQueIr(20, 1000)
        End If
    End Sub

    ''' <summary>
    ''' Moves the camera location and target linearly to the pending destination in numero_de_pasos
    ''' equal steps. Each step is painted with Refresh and followed by a sleep. Everything runs on
    ''' the calling thread, so the UI does not respond to input until the move ends.
    ''' </summary>
    Public Sub IrDondeHayQueIr(ByVal numero_de_pasos As Integer, ByVal tiempoMS As Integer)
        ' The per-step delay is the total divided by the step count, so 1000 ms over 20 steps
        ' gives 50 ms. numero_de_pasos must be positive: with 0 the division gives infinity, and
        ' the conversion to Integer throws an OverflowException.
        tiempoMS = CType(tiempoMS / numero_de_pasos, Integer)

        Dim separador_de_ubicacion As punto3d()
        Dim separador_de_objetivo As punto3d()

        ' Arrays run from 0 to numero_de_pasos. Index 0 is never filled, because step 1 is the
        ' first point after the start.
        ReDim separador_de_ubicacion(numero_de_pasos)
        ReDim separador_de_objetivo(numero_de_pasos)

        Dim p_0, p_fin_ubicacion, p_fin_objetivo, ppo As New punto3d

        p_fin_ubicacion.x = CamaraDeVideo.getPuntoAlQueHayQueIrUbicacion.x
        p_fin_ubicacion.y = CamaraDeVideo.getPuntoAlQueHayQueIrUbicacion.y
        p_fin_ubicacion.z = CamaraDeVideo.getPuntoAlQueHayQueIrUbicacion.z

        p_0.x = camara.getUbicacion.x
        p_0.y = camara.getUbicacion.y
        p_0.z = camara.getUbicacion.z

        p_fin_objetivo.x = CamaraDeVideo.getPuntoAlQueHayQueIrApunta.x
        p_fin_objetivo.y = CamaraDeVideo.getPuntoAlQueHayQueIrApunta.y
        p_fin_objetivo.z = CamaraDeVideo.getPuntoAlQueHayQueIrApunta.z

        ppo.x = camara.getObjetivo.x
        ppo.y = camara.getObjetivo.y
        ppo.z = camara.getObjetivo.z

        Dim ppi As New punto3d
        Dim dif, difo As New punto3d

        ' Per-step increments. At step i the point is start + increment·i, so the last step
        ' reaches the destination up to floating-point rounding.
        dif.x = (p_fin_ubicacion.x - p_0.x) / numero_de_pasos
        dif.y = (p_fin_ubicacion.y - p_0.y) / numero_de_pasos
        dif.z = (p_fin_ubicacion.z - p_0.z) / numero_de_pasos


        difo.x = (p_fin_objetivo.x - ppo.x) / numero_de_pasos
        difo.y = (p_fin_objetivo.y - ppo.y) / numero_de_pasos
        difo.z = (p_fin_objetivo.z - ppo.z) / numero_de_pasos

        For i As Integer = 1 To numero_de_pasos Step 1
            separador_de_ubicacion(i) = New punto3d
            separador_de_objetivo(i) = New punto3d

            separador_de_ubicacion(i).x = p_0.x + (dif.x * i)
            separador_de_ubicacion(i).y = p_0.y + (dif.y * i)
            separador_de_ubicacion(i).z = p_0.z + (dif.z * i)

            separador_de_objetivo(i).x = ppo.x + (difo.x * i)
            separador_de_objetivo(i).y = ppo.y + (difo.y * i)
            separador_de_objetivo(i).z = ppo.z + (difo.z * i)
        Next

        Dim p_ubi, p_obj As punto3d


        ' Refresh paints at once, which makes each intermediate position visible before the sleep.
        For i As Integer = 1 To numero_de_pasos Step 1
            p_ubi = separador_de_ubicacion(i)
            p_obj = separador_de_objetivo(i)

            camara.setUbicacionXYZ(p_ubi.x, p_ubi.y, p_ubi.z)
            camara.setObjetivo(p_obj.x, p_obj.y, p_obj.z)
            Me.Refresh()
            System.Threading.Thread.Sleep(tiempoMS)
        Next

        ' Clears the pending flag, so later clicks do nothing until a new destination is set.
        CamaraDeVideo.setHayQueIr(False)
    End Sub

    ''' <summary>
    ''' Two-stage move to a view from above: first to (0, -50, 70), then to (0, -0.1, 120), each
    ''' over 20 steps and 500 ms. ob is passed as the second argument of
    ''' setApunta_y_Ubicacion_a_la_que_hay_que_ir.
    ''' </summary>
    Public Sub viewPlan()
        Dim ubi As New punto3d
        Dim ob As New punto3d
        ob.x = 0
        ob.y = -50
        ob.z = 70
        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(ubi, ob)
        IrDondeHayQueIr(20, 500)

        ob.x = 0
        ' -0.1 instead of 0 keeps the offset from being purely vertical. A view exactly along GL y
        ' would be parallel to the (0, 1, 0) up vector given to LookAt.
        ob.y = -0.1
        ob.z = 120
        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(ubi, ob)
        IrDondeHayQueIr(20, 500)


    End Sub
    ''' <summary>
    ''' Moves along project -y to (0, -100, 0) over 20 steps and 1000 ms.
    ''' </summary>
    Public Sub viewSide()
        Dim ubi As New punto3d
        Dim ob As New punto3d
        ob.x = 0
        ob.y = -100
        ob.z = 0

        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(ubi, ob)
        IrDondeHayQueIr(20, 1000)

    End Sub
    ''' <summary>
    ''' Moves along project +x to (100, 0, 0) over 20 steps and 1000 ms.
    ''' </summary>
    Public Sub viewFront()
        Dim ubi As New punto3d
        Dim ob As New punto3d
        ob.x = 100
        ob.y = 0
        ob.z = 0

        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(ubi, ob)
        IrDondeHayQueIr(20, 1000)
    End Sub

    ''' <summary>
    ''' Returns to (-50, -50, 30), which is diagonal and raised, over 20 steps and 1000 ms.
    ''' </summary>
    Public Sub viewdefault()
        Dim ubi As New punto3d
        Dim ob As New punto3d
        ob.x = -50
        ob.y = -50
        ob.z = 30

        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(ubi, ob)
        IrDondeHayQueIr(20, 1000)
    End Sub


    ''' <summary>
    ''' Passes False to Manejador.variacion_en_sistema.
    ''' </summary>
    Public Sub destruccion()
        Manejador.variacion_en_sistema(False)
    End Sub

End Class
