' Builds and lays out the main window of the program. The Load handler sets the thread culture and
' initializes the static modules. It then creates the project, hands it to the shared modules and
' builds the first 3D view and the frequency-response panel. After placing the element controls,
' it snapshots the fresh project text, opens any file given on the command line and seeds undo.
' The layout helpers stack the panels for speakers, mics, audiences and layers vertically, with
' top = margin + (index - 1) * spacing. The add methods grow a project count by one, create the
' element and position its control, setting Config.controles_deshabilitados to True while they
' work and back to False after.
Imports System.IO
Imports System.Threading
Imports System.Math
Imports Direct.My.Resources

Partial Public Class direct
    Inherits System.Windows.Forms.Form

    Private Sub load()


    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Number formatting and parsing on this thread follow en-US conventions whatever the
        ' machine locale is, so values read and written by the startup code below use a period as
        ' the decimal separator.
        Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")
        datosTamaño.tamañoX = Size.Width
        '------------------------------------------------------inicializa valores"
        Colores.inicializar()
        Grillas3d.inicializar()
        Constantes.inicializar()
        Colores_de_spl.inicializar()
        Models._Inicializar()
        Config.inicializar()
        ' The unit button shows the unit currently in force, read from Config after
        ' Config.inicializar has run.
        If Config.unidad_de_medida = Config.METRO Then
            ButtonFeetMeters.Text = "meters"
        Else
            ButtonFeetMeters.Text = "feet"

        End If

        ' SelectedIndex must fall inside the combo's item range, or WinForms throws
        ' ArgumentOutOfRangeException during load.
        signalTypeCombo.SelectedIndex = Config.SignalType
        coloresDelDirect.inicializar()

        asignaNuevaCombinacionDeColoresDirect()

        If Config.thisIsBeta Then
            Text = Config.version + " Beta version"
        Else
            Text = Config.version
        End If


        ' The single Projecto instance is shared by reference with acceso, FuncionesGlobales and
        ' Manejador before Controles builds its controls from it, so they all see the same
        ' project.
        project = New Projecto
        acceso.project = project
        acceso.mainForm = Me
        FuncionesGlobales.project = project
        Manejadores.Manejador._inicializar(project)
        Controles.recibe_projecto_inicial_y_crea_controles(project)
        creador_menu_data()

        '===========================CONTENEDOR OPENGL INICIAL PRIMER RENDER==============================
        contenedorOpenGlInicial = New Contenedor_opengl2
        ' The sound field needs the project before it is registered with Manejador and drawn.
        ' Drawing only happens after Parent is set further down.
        contenedorOpenGlInicial.soundfield.recibe_projecto(project)
        contenedorOpenGlInicial.Width = 635
        contenedorOpenGlInicial.Height = 400
        Manejadores.Manejador.recibe_soundField_opengl(contenedorOpenGlInicial.soundfield)
        Manejadores.Manejador.setUltimaVentana3dOcupada(1)
        contenedorOpenGlInicial.Top = 30
        contenedorOpenGlInicial.Left = 5
        contenedorOpenGlInicial.Parent = Me
        contenedorOpenGlInicial.soundfield.dibuja_EL_MUNDO()
        contenedorOpenGlInicial.barra.PintaBarraSpl()
        '=================================================================================================
        '=========================RESPUESTA DE FRECUENCIA INICIAL PARA 1 render=============================
        respuestaInicial = New Respuesta_de_frecuencia
        respuestaInicial.recibe_inicializacion(project)
        Manejadores.Manejador.recibe_respuesta_de_frecuencia(respuestaInicial)
        respuestaInicial.Width = 550
        respuestaInicial.Left = 650
        respuestaInicial.Height = 350
        respuestaInicial.Parent = Me
        respuestaInicial.Top = 80
        respuestaInicial.dibuja_respuesta()
        '=================================================================================================

        ubica_controles_de_elementos_iniciales()

        Dialogo_globalCrossover.actualizarControles()
        Config.controles_deshabilitados = False
        ' guardaVARIABLE_proyecto_MAIN writes the project into proyectoEnTexto. That text becomes
        ' proyecto_nuevo_after_load, a baseline for an untouched new project, and Remove then runs
        ' over the buffer's whole length.
        guardaVARIABLE_proyecto_MAIN()
        proyecto_nuevo_after_load = proyectoEnTexto.ToString
        proyectoEnTexto.Remove(0, proyectoEnTexto.Length)
        proyecto_guardado_boolean = False


        ' Element 0 of GetCommandLineArgs is the executable path. A length of 2 therefore means
        ' exactly one argument, which is opened as a project file; no arguments or several
        ' arguments skip this.
        Dim args As String() = Environment.GetCommandLineArgs()
        If (args.Length = 2) Then
            Dim sr As StreamReader = New StreamReader(args(1))
            Try
                ' Only the first line is read here. The reader goes on, positioned after that
                ' version line, so abreProyectoDirect_DecideVersion continues from the second
                ' line.
                Dim version As String = sr.ReadLine
                abreProyectoDirect_DecideVersion(version, sr, args(1))
            Finally
                sr.Close()
                sr.Dispose()
            End Try

        End If
        Manejadores.Manejador.variacion_en_sistema(False)
        ' Rastrillo.enviarDatos is called only in non-beta builds.
        If Not Config.thisIsBeta Then
            Dim UninaThis As New Rastrillo
            UninaThis.enviarDatos("https://product-site.example/extras/")
        End If
        ' The undo history is cleared and the started flag set before guardaUndo. The first undo
        ' entry is therefore the state after any command-line project has loaded.
        Manejador.resetUndo()

        Config.elProgramaRealmentePartio = True
        Manejador.guardaUndo()
    End Sub
    Private Sub asignaNuevaCombinacionDeColoresDirect()

    End Sub

    Private Sub creador_menu_data()

        ' This reuses the data control that Controles created during project setup, so it must run
        ' after Controles.recibe_projecto_inicial_y_crea_controles.
        Dim X As ControlDatosProjecto
        X = Controles.controlesDatos
        X.jPanel.Width = 650
        X.jPanel.Height = 200
        X.Top = 0
        X.Left = 0
        X.Parent = TabPage4
    End Sub
    Private Sub crea_new_2d_plan()
        Dim res As Contenedor_SF2d_plan
        ' Nothing happens once the count of 2D plan views reaches Manejador's maximum.
        If Manejadores.Manejador.numero_de_soundField2d_plan >= Manejadores.Manejador.numero_MAXIMO_de_soundField2d_plan Then Exit Sub
        Config.controles_deshabilitados = True
        Dim F1 As New Form
        F1.Icon = Icon
        F1.Text = "2d plan view - Direct"
        F1.Width = 600
        F1.Height = 350
        res = New Contenedor_SF2d_plan
        res.soundfield.recibe_inicializacion(project)
        Manejadores.Manejador.recibe_soundField_2d_simple_plan(res.soundfield)
        res.Parent = F1
        res.Dock = DockStyle.Fill
        ' The view parameters take the sound field's current width and height after it is docked
        ' to fill the new form.
        res.soundfield.vision = New Parametros_de_visualizacion_2d(res.soundfield.Width, res.soundfield.Height)
        F1.Visible = True
        ' When the user closes the window, the sound field's TheFormIsClosing handler runs.
        AddHandler F1.FormClosed, AddressOf res.soundfield.TheFormIsClosing 'NEW FORM
        res.soundfield.DIBUJA_EL_MUNDO(False, False)
        Config.controles_deshabilitados = False

    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each speaker row sits at minY_speakers + (i - 1) * separacion_vertical_speakers; with a
    ''' margin of 10 and spacing of 30, speaker 3 lands at 70. The location panel is hidden while it
    ''' is reparented and moved, then shown again.
    ''' </summary>
    Private Sub ubica_controles_iniciales_speakers()
        Dim X As Control_Speaker
        Dim margenVertical, separacionVertical As Integer
        margenVertical = Controles.minY_speakers
        separacionVertical = Controles.separacion_vertical_speakers
        For i = 1 To project.numeroDeSpeakers
            X = Controles.c_speaker(i)
            X.panelubicacion.Visible = False
            X.panelubicacion.Parent = panel_speakers_location
            X.panelubicacion.Left = 0
            X.panelubicacion.Top = margenVertical + (i - 1) * separacionVertical
            X.panelubicacion.Visible = True
            X.panelcrossover.Parent = panel_speakers_crossover
            X.panelcrossover.Left = 10
            X.panelcrossover.Top = margenVertical + (i - 1) * separacionVertical
        Next i
    End Sub
    ''' <summary>
    ''' The panel's VerticalScroll.Value is subtracted because a child's Top is measured from the
    ''' visible area. With margin 10, spacing 30 and scroll 40, speaker 4 goes to 10 + 90 - 40 = 60,
    ''' in line with the rows already scrolled.
    ''' </summary>
    Public Sub ubica_control_speaker_por_numero(ByVal numero As Integer)
        Dim X As Control_Speaker
        Dim margenVertical, separacionVertical As Integer
        margenVertical = Controles.minY_speakers
        separacionVertical = Controles.separacion_vertical_speakers
        Dim i As Integer
        i = numero
        X = Controles.c_speaker(i)
        X.panelubicacion.Visible = False
        X.panelubicacion.Parent = panel_speakers_location
        X.panelubicacion.Left = 0
        X.panelubicacion.Top = margenVertical + (i - 1) * separacionVertical - panel_speakers_location.VerticalScroll.Value
        X.panelubicacion.Visible = True
        X.panelcrossover.Parent = panel_speakers_crossover
        X.panelcrossover.Left = 10
        X.panelcrossover.Top = margenVertical + (i - 1) * separacionVertical - panel_speakers_crossover.VerticalScroll.Value

    End Sub

    ''' <summary>
    ''' Mic rows use the same margin and spacing values as speakers and apply the same scroll
    ''' correction.
    ''' </summary>
    Public Sub ubica_control_mic_por_numero(ByVal numero As Integer)
        Dim X As Control_Microfono
        Dim margenVertical, separacionVertical As Integer
        margenVertical = Controles.minY_speakers
        separacionVertical = Controles.separacion_vertical_speakers
        Dim i As Integer
        i = numero
        X = Controles.c_mic(i)
        X.panelUbicacion.Visible = False
        X.panelUbicacion.Parent = panel_mics_location
        X.panelUbicacion.Left = 0
        X.panelUbicacion.Top = margenVertical + (i - 1) * separacionVertical - panel_mics_location.VerticalScroll.Value
        X.panelUbicacion.Visible = True
    End Sub
    ''' <summary>
    ''' The audience panel is placed at its scrolled slot and made visible; unlike the speaker and
    ''' mic versions, it is not hidden first.
    ''' </summary>
    Public Sub ubica_control_audiencia_por_numero(ByVal numero As Integer)
        Dim X As ControlAudiencia
        Dim margenVertical, separacionVertical As Integer
        margenVertical = Controles.minY_speakers
        separacionVertical = Controles.separacion_vertical_speakers
        Dim i As Integer
        i = numero
        X = Controles.c_audiencia(i)
        X.panel_de_ubicacion.Parent = panel_audiences_location
        X.panel_de_ubicacion.Left = 0
        X.panel_de_ubicacion.Top = margenVertical + (i - 1) * separacionVertical - panel_audiences_location.VerticalScroll.Value
        X.panel_de_ubicacion.Visible = True
    End Sub
    ''' <summary>
    ''' Mic slots 1 through 10 are laid out whatever the project's mic count, so Controles.c_mic
    ''' must hold at least ten controls. With a margin of 10 and spacing of 30, mic 2 sits at 40.
    ''' </summary>
    Private Sub ubica_controles_iniciales_mics()
        Dim X As Control_Microfono
        Dim margenVertical, separacionVertical As Integer
        margenVertical = 10
        separacionVertical = 30
        For i = 1 To 10
            X = Controles.c_mic(i)
            X.panelUbicacion.Parent = panel_mics_location
            X.panelUbicacion.Left = 0
            X.panelUbicacion.Top = margenVertical + (i - 1) * separacionVertical
        Next i
    End Sub
    ''' <summary>
    ''' One row is placed per audience plane with a fixed 10-pixel margin and 30-pixel spacing, so
    ''' plane 3 sits at 70.
    ''' </summary>
    Private Sub ubica_controles_iniciales_audiencias()
        Dim X As ControlAudiencia
        Dim p As Panel
        Dim margenVertical, separacionVertical As Integer
        margenVertical = 10
        separacionVertical = 30
        For i = 1 To project.numeroDePlanos
            X = Controles.c_audiencia(i)
            p = X.panel_de_ubicacion
            p.Parent = panel_audiences_location
            p.Left = 0
            p.Top = margenVertical + (i - 1) * separacionVertical
        Next i
    End Sub

    ''' <summary>
    ''' Layers start 20 pixels down and use the speaker spacing from Controles.
    ''' </summary>
    Private Sub ubica_controles_iniciales_layers()
        Dim X As ControlLayer_
        Dim margenVertical, separacionVertical As Integer
        margenVertical = 20
        separacionVertical = Controles.separacion_vertical_speakers
        For i = 1 To project.numeroDeLayers
            X = Controles.c_layer(i)
            X.jPanel.Visible = False
            X.jPanel.Parent = jPanelDeLayers
            X.jPanel.Left = 0
            X.jPanel.Top = margenVertical + (i - 1) * separacionVertical
            X.jPanel.Visible = True
        Next i
    End Sub

    Private Sub ubica_controles_de_elementos_iniciales()
        ubica_controles_iniciales_speakers()
        ubica_controles_iniciales_mics()
        ubica_controles_iniciales_audiencias()
        ubica_controles_iniciales_layers()
    End Sub

    ''' <summary>
    ''' This opens a standalone response window for the current project. It is not registered with
    ''' Manejador, unlike the initial response panel.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Config.controles_deshabilitados = True
        Dim F1 As New Form
        Dim res As New Respuesta_de_frecuencia
        res.recibe_inicializacion(project)
        res.Parent = F1

        res.Dock = DockStyle.Fill
        F1.Visible = True
        res.dibuja_respuesta()
        Config.controles_deshabilitados = False
    End Sub

    Public Sub añadeUnSpeaker()
        ' The count is compared for equality with the maximum, so it must never exceed
        ' verdadero_maximo_de_speakers. After the increment, the new count doubles as the 1-based
        ' slot and id of the new speaker.
        If project.numeroDeSpeakers = project.verdadero_maximo_de_speakers Then Exit Sub
        Config.controles_deshabilitados = True
        project.numeroDeSpeakers += 1
        project.speaker(project.numeroDeSpeakers) = New Speakers(project.numeroDeSpeakers)
        Controles.añade_controles_para_speakers(1)
        ubica_control_speaker_por_numero(project.numeroDeSpeakers)
        Config.controles_deshabilitados = False
        ' The undo history is cleared after a speaker is added, so earlier snapshots cannot be
        ' restored over the new element count.
        Manejador.resetUndo()

    End Sub
    Public Sub añadeUnMic()
        If project.numeroDeMics = project.verdadero_maximo_de_mics Then Exit Sub
        Config.controles_deshabilitados = True
        project.numeroDeMics += 1
        ' The new microphone takes the next 1-based slot, and its id equals the incremented count.
        project.mic(project.numeroDeMics) = New Microfono(project.numeroDeMics)
        Controles.añade_controles_para_mics(1)
        ubica_control_mic_por_numero(project.numeroDeMics)
        Config.controles_deshabilitados = False
    End Sub

    Public Sub añadeUnaAudiencia()
        If project.numeroDePlanos = project.verdadero_maximo_de_audiencias Then Exit Sub
        Config.controles_deshabilitados = True
        project.numeroDePlanos += 1
        ' The audience surface is created without arguments and gets its id, equal to the new
        ' count, through setNumeroDeId before its controls are added.
        project.plano(project.numeroDePlanos) = New Superficie_de_audiencia
        project.plano(project.numeroDePlanos).setNumeroDeId(project.numeroDePlanos)
        Controles.añade_controles_para_audiencias(1)
        ubica_control_audiencia_por_numero(project.numeroDePlanos)
        Config.controles_deshabilitados = False
        Manejadores.Manejador.resetUndo()
    End Sub

End Class
