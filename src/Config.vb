''' <summary>
''' Keeps the program's settings and working state in Shared fields that other code reads and writes
''' directly. inicializar first sets display defaults. recuperarPreferencias then overlays values
''' stored in My.Settings. revisaVersion may then query the update server, and it depends on the
''' lookForUpdates and servidorDeActualizaciones values loaded just before it. guardarPreferencias
''' writes a partly different set of fields back to My.Settings, and setSignalType keeps SignalType
''' and reduccionPorSignalType paired.
''' </summary>
Public Class Config
    Public Shared thisIsBeta As Boolean = False
    Public Shared version As String = "Direct 2.6.032"
    Public Shared elProgramaRealmentePartio As Boolean = False
    Public Shared mostrarConsola As Boolean = True
    Public Shared pathDeContractorLogo As String = ""
    ''' <summary>
    ''' A length in feet times PIE gives metres, with METRO as the metre factor of 1; for example,
    ''' 10 ft × 0.3048 = 3.048 m.
    ''' </summary>
    Public Shared PIE As Double = 0.3048 'VALOR EN METROS DE UN PIE
    Public Shared METRO As Double = 1
    ''' <summary>
    ''' The values are consecutive indices 0–5, not the sizes in the names, and the HI set below
    ''' reuses 0–3. A stored value only means something once you know which set it came from.
    ''' </summary>
    Public Shared RESOLUTION_LOW_05M As Double = 0
    Public Shared RESOLUTION_LOW_1M As Double = 1
    Public Shared RESOLUTION_LOW_2M As Double = 2
    Public Shared RESOLUTION_LOW_3M As Double = 3
    Public Shared RESOLUTION_LOW_4M As Double = 4
    Public Shared RESOLUTION_LOW_5M As Double = 5

    Public Shared RESOLUTION_HI_025M As Double = 0
    Public Shared RESOLUTION_HI_05M As Double = 1
    Public Shared RESOLUTION_HI_075M As Double = 2
    Public Shared RESOLUTION_HI_1M As Double = 3


    Public Shared tipoDeZoom As Int32 = 0

    ''' <summary>
    ''' setSignalType changes the reduction only for the PEAK and SPECTED flags; PROGRAM and
    ''' CONTINOUS are stored without touching it.
    ''' </summary>
    Public Shared SIGNAL_TYPE_PEAK_FLAG As Integer = 1
    Public Shared SIGNAL_TYPE_PROGRAM_FLAG As Integer = 5
    Public Shared SIGNAL_TYPE_CONTINOUS_FLAG As Integer = 6
    Public Shared SIGNAL_TYPE_SPECTED_FLAG As Integer = 0

    Public Shared SignalType As Integer = 0
    ''' <summary>
    ''' These fields have no As clause, so they are Object and are converted when assigned to the
    ''' Double field below.
    ''' </summary>
    Public Shared REDUCCION_SIGNAL_TYPE_PEAK = 0
    Public Shared REDUCCION_SIGNAL_TYPE_SPECTED = -15
    ''' <summary>
    ''' The default SignalType of 0 equals SIGNAL_TYPE_SPECTED_FLAG, so the starting reduction of
    ''' -15 already matches the starting signal type.
    ''' </summary>
    Public Shared reduccionPorSignalType As Double = REDUCCION_SIGNAL_TYPE_SPECTED

    Public Shared TIPO_FR_ABSOLUTE = 0
    Public Shared TIPO_FR_RELATIVE = 1

    Public Shared transparencyRatio_forAudiences As Int32 = 50
    Public Shared ancho_grilla_3d As Double = 10
    Public Shared unidad_de_medida As Double = 1
    Public Shared Ancho_de_cuadrilatero As Double
    Public Shared Ancho_de_cuadrilatero_HD As Double
    Public Shared reduccionRelativaDEFAULT As Double = 100
    Public Shared reduccionRelativa As Double = reduccionRelativaDEFAULT
    Public Shared default_MinimoSplParaColores As Double = 70
    Public Shared default_MinimoSplParaBarras As Double = 70
    Public Shared default_RangoDinamicoParaListaDeColoresSPL = 60
    ''' <summary>
    ''' Evaluates to 70 + 60 = 130. The fields it uses are declared above it, so they are already
    ''' set when it runs.
    ''' </summary>
    Public Shared default_MaximoSplParaBarras As Double = default_MinimoSplParaBarras + default_RangoDinamicoParaListaDeColoresSPL

    ''' <summary>
    ''' These working copies start from the defaults. recuperarPreferencias never reloads any of
    ''' them, and guardarPreferencias saves only minimoSplParaBarras.
    ''' </summary>
    Public Shared minimoSplParaColores As Double = default_MinimoSplParaColores
    Public Shared rangoDinamicoParaListaDeColoresSPL As Double = default_RangoDinamicoParaListaDeColoresSPL
    Public Shared minimoSplParaBarras As Double = default_MinimoSplParaBarras
    Public Shared maximoSplParaBarras As Double = default_MaximoSplParaBarras
    ''' <summary>
    ''' When set, Dialogo_BarraSPL rounds the SPL levels it takes to multiples of
    ''' multiplodBParaRedondear dB.
    ''' </summary>
    Public Shared redondearAMultiploDB As Boolean = False
    Public Shared multiplodBParaRedondear As Double = 1.0
    ''' <summary>
    ''' Fields without initializers here are set in inicializar.
    ''' </summary>
    Public Shared grilla_3d_encendida As Boolean
    Public Shared frequency_response_grid As Boolean
    Public Shared inverse_sound_field_colors As Boolean
    Public Shared show_box_numbers As Boolean
    Public Shared coordinates_increment As Double

    Public Shared probeOnMics As Boolean = False
    Public Shared probeOnAudiences As Boolean = False
    Public Shared probeTipoDePonderacion As Integer = Constantes.ANCHO_BANDA_PONDERACION_Z

    ''' <summary>
    ''' Starts True. habilitarControles, inhabilitarControles and set_controles_deshabilitados all
    ''' write this one flag.
    ''' </summary>
    Public Shared controles_deshabilitados As Boolean = True
    Public Shared refresh_controls As Boolean = False
    Public Shared laserEnabled As Boolean = False
    Public Shared grilla_encendida As Boolean
    Public Shared grilla_pintada As Boolean
    Public Shared draw_dibujando_lineas As Boolean = False
    Public Shared draw_borrando_lineas As Boolean = False
    Public Shared draw_midiendo_distancia As Boolean = False

    Public Shared atenuacionDelAire As Boolean = False
    Public Shared temperatura As Double = 25
    Public Shared humedad As Double = 60

    Public Shared lookForUpdates As Boolean = True
    ''' <summary>
    ''' An empty value makes direccionDeServidor return addresses unchanged.
    ''' </summary>
    Public Shared servidorDeActualizaciones As String = ""
    Public Shared memoria_ubicacion_panel As System.Drawing.Point = New System.Drawing.Point  'VIENE DENTRO DEL OBJETO EVENTARG DEL CLICK, ES MOUSE LOCATION
    Public Shared memoria_click_pressed_panel As System.Drawing.Point = New System.Drawing.Point
    Public Shared punto_clickeado As New punto3d

    ''' <summary>
    ''' These options are 0, 1 and 2; audienciasColoreadas starts at 2, the OWN option, and is set
    ''' again in inicializar and then from settings.
    ''' </summary>
    Public Shared AUDIENCES_OFF_COLOR_OPTION = 0
    Public Shared AUDIENCES_GENERAL_COLOR_OPTION = 1
    Public Shared AUDIENCES_OWN_COLOR_OPTION = 2

    Public Shared audienciasColoreadas As Integer = 2
    Public Shared audienciaCreadaAManoSeraNueva As Boolean = False

    Public Shared coloresUI As New ConjuntoDeColoresDeDirect
    Public Shared Sub inicializar()
        ' Replacing the instance discards earlier colour edits. The new object takes its field
        ' initializer colours, because ConjuntoDeColoresDeDirect.inicializar is not called here.
        coloresUI = New ConjuntoDeColoresDeDirect
        Ancho_de_cuadrilatero = 1
        Ancho_de_cuadrilatero_HD = 0.25
        grilla_3d_encendida = True
        frequency_response_grid = True
        inverse_sound_field_colors = False
        show_box_numbers = True
        coordinates_increment = 1
        unidad_de_medida = 1
        grilla_encendida = False
        grilla_pintada = False
        laserEnabled = False
        audienciasColoreadas = AUDIENCES_OWN_COLOR_OPTION
        audienciaCreadaAManoSeraNueva = False
        ' This must run before revisaVersion, which reads lookForUpdates and
        ' servidorDeActualizaciones from the settings loaded here.
        recuperarPreferencias()
        revisaVersion()

        inicializarColoresDirect()
    End Sub
    Public Shared Sub inicializarColoresDirect()
    End Sub

    ''' <summary>
    ''' Only flags 1 and 0 set a reduction; any other value keeps the previous one. For example,
    ''' setSignalType(1) gives 0, and a following setSignalType(6) leaves it at 0.
    ''' </summary>
    Public Shared Sub setSignalType(ByVal i As Integer)
        SignalType = i
        If i = SIGNAL_TYPE_PEAK_FLAG Then
            reduccionPorSignalType = REDUCCION_SIGNAL_TYPE_PEAK
        Else
            If i = SIGNAL_TYPE_SPECTED_FLAG Then
                reduccionPorSignalType = REDUCCION_SIGNAL_TYPE_SPECTED

            End If
        End If
    End Sub

    Public Shared Sub setContractorLogoPath(ByVal path As String)
        pathDeContractorLogo = path
    End Sub

    Public Shared Sub revisaVersion()

        ' This runs before the early returns, so TLS 1.2 is set for the whole process even when no
        ' update check is made.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        If thisIsBeta Then
            Return
        End If

        If Not lookForUpdates Then
            Return
        End If

        Try
            Dim reader As IO.StreamReader
            Dim stream As IO.Stream
            Dim actual_line As String
            Dim ftpUrl As String = direccionDeServidor("https://www.updates.example/download/version_win.txt")
            Dim newVersion As String
            Dim request As Net.WebRequest
            request = Net.WebRequest.Create(ftpUrl)
            Dim response As Net.WebResponse = request.GetResponse()
            stream = response.GetResponseStream
            reader = New IO.StreamReader(stream)
            newVersion = ""
            actual_line = ""
            ' Only the first line is taken as the server version. Equals is an exact,
            ' case-sensitive match, so any difference, including an older number, opens the update
            ' dialog.
            newVersion = reader.ReadLine
            reader.Close()
            response.Close()
            If Not newVersion.Equals(version) Then
                Dim reader_news As IO.StreamReader
                Dim stream_news As IO.Stream
                Dim actual_line_news As String
                Dim news_text As String
                Dim ftpUrl_news As String = direccionDeServidor("http://www.updates.example/download/news.txt")
                Dim request_news As Net.WebRequest
                request_news = Net.WebRequest.Create(ftpUrl_news)
                Dim response_news As Net.WebResponse = request_news.GetResponse()
                stream_news = response_news.GetResponseStream
                reader_news = New IO.StreamReader(stream_news)
                news_text = ""
                actual_line_news = ""
                ' The whole news body is read and handed to the dialog as is.
                news_text = reader_news.ReadToEnd()
                reader_news.Close()
                response_news.Close()
                ' The third argument cuts the version file address after its last "/", so
                ' a/b/version_win.txt becomes a/b/, the folder the dialog is given.
                bajarUpdate.inicializar(newVersion, news_text, ftpUrl.Remove(ftpUrl.LastIndexOf("/") + 1))
                bajarUpdate.Visible = True
            End If
        Catch ex As System.Net.WebException

        End Try
    End Sub
    ''' <summary>
    ''' With servidorDeActualizaciones set, the address keeps its path and goes to that server instead.
    ''' </summary>
    Public Shared Function direccionDeServidor(ByVal direccion As String) As String
        If servidorDeActualizaciones = "" Then
            Return direccion
        End If
        ' A trailing "/" on the setting is dropped before appending PathAndQuery, which starts
        ' with "/", so no double slash appears. The scheme and host come entirely from the
        ' setting.
        Return servidorDeActualizaciones.TrimEnd("/"c) + New Uri(direccion).PathAndQuery
    End Function
    Public Shared Sub inhabilitarControles()
        controles_deshabilitados = True
    End Sub
    Public Shared Sub habilitarControles()
        controles_deshabilitados = False
    End Sub
    ''' <summary>
    ''' When MustUpgrade is set, Upgrade copies previously stored values into the current settings.
    ''' Clearing the flag and saving makes this happen once.
    ''' </summary>
    Public Shared Sub UpgradeMySetings()
        If My.Settings.MustUpgrade Then
            My.Settings.Upgrade()
            My.Settings.MustUpgrade = False
            My.Settings.Save()
        End If
    End Sub
    Public Shared Sub recuperarPreferencias()
        ' Upgrading first means the reads below see the carried-over values.
        UpgradeMySetings()
        unidad_de_medida = My.Settings.unidad_de_medida
        audienciasColoreadas = My.Settings.audienciasColoreadas
        pathDeContractorLogo = My.Settings.pathDeContractorLogo
        lookForUpdates = My.Settings.lookForUpdates
        servidorDeActualizaciones = My.Settings.servidorDeActualizaciones
        tipoDeZoom = My.Settings.tipoDeZoom
    End Sub

    ''' <summary>
    ''' This writes into My.Settings but does not call Save here. Ancho_de_cuadrilatero,
    ''' Ancho_de_cuadrilatero_HD, minimoSplParaBarras and laser_enabled are written but never read
    ''' back by recuperarPreferencias.
    ''' </summary>
    Public Shared Sub guardarPreferencias()
        My.Settings.unidad_de_medida = unidad_de_medida
        My.Settings.minimoSplParaBarras = minimoSplParaBarras
        My.Settings.Ancho_de_cuadrilatero = Ancho_de_cuadrilatero
        My.Settings.Ancho_de_cuadrilatero_HD = Ancho_de_cuadrilatero_HD
        My.Settings.audienciasColoreadas = audienciasColoreadas
        My.Settings.pathDeContractorLogo = pathDeContractorLogo
        My.Settings.laser_enabled = laserEnabled
        My.Settings.lookForUpdates = lookForUpdates
        My.Settings.tipoDeZoom = tipoDeZoom
    End Sub

    Public Shared Sub set_controles_deshabilitados(ByVal b As Boolean)
        controles_deshabilitados = b
    End Sub

    Public Shared mostrarSplEnControlesMicrofonos As Boolean = False
End Class

''' <summary>
''' The field initializers give a sky, ground and background palette. inicializar replaces part of
''' it with a different one.
''' </summary>
Public Class ConjuntoDeColoresDeDirect
    Public textoEnPantalla3d As System.Drawing.Color = System.Drawing.Color.Black
    Public backColorDeTextoEnPantalla3d As System.Drawing.Color = System.Drawing.Color.White
    Public cieloSuperior As System.Drawing.Color = System.Drawing.Color.FromArgb(102, 180, 255)
    Public cieloInferior As System.Drawing.Color = System.Drawing.Color.FromArgb(200, 220, 247)
    Public sueloSuperior As System.Drawing.Color = System.Drawing.Color.FromArgb(160, 223, 1)
    Public sueloInferior As System.Drawing.Color = System.Drawing.Color.FromArgb(6, 180, 1)
    Public clearcolor As System.Drawing.Color = System.Drawing.Color.FromArgb(222, 255, 222)
    Public colorFacesWirerame As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 255, 255)

    ''' <summary>
    ''' Only the four sky and ground colours change; the text, clear and wireframe colours keep
    ''' their initial values.
    ''' </summary>
    Public Sub inicializar()
        cieloSuperior = System.Drawing.Color.Blue
        cieloInferior = System.Drawing.Color.LightBlue
        sueloSuperior = System.Drawing.Color.Black
        sueloInferior = System.Drawing.Color.LightGray
    End Sub
End Class
