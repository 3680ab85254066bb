Imports System.Windows.Forms
Imports UpdateServer

Public Class UpdateAndFormsTests

    ''' <summary>
    ''' Port 0 lets the system pick a free port, and the listener is stopped so the server can bind
    ''' that port.
    ''' </summary>
    Private Shared Function puertoLibre() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim puerto As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Return puerto
    End Function

    Private Shared Function abiertos(Of T As Form)() As List(Of T)
        Return Application.OpenForms.OfType(Of T)().ToList()
    End Function

    ''' <summary>
    ''' This starts a server that serves the given version and two news lines, then points Config at
    ''' it. Each caller stops the server and restores the setting in Finally.
    ''' </summary>
    Private Shared Function servidor(ByVal versionServida As String) As ServidorDeActualizaciones
        Dim puerto As Integer = puertoLibre()
        Dim s As New ServidorDeActualizaciones(puerto, versionServida, "Faster maps" & vbLf & "New speakers")
        s.iniciar()
        Config.servidorDeActualizaciones = "http://127.0.0.1:" & puerto
        Return s
    End Function

    <Fact>
    Public Sub ViewWordsOpenTefImportAndSecretWindow()
        Dim contenedor As Contenedor_opengl2 = ventanaPrincipal().contenedorOpenGlInicial
        Dim palabras As Control = contenedor.Controls.Find("ComboBox3", True)(0)
        ' Each word typed into ComboBox3 opens its window.
        palabras.Text = "tef"
        palabras.Text = "jalmeto"
        Dim tef As tefImport = abiertos(Of tefImport)().Single()
        Dim secreta As secretWindow = abiertos(Of secretWindow)().Single()
        Assert.True(tef.Visible AndAlso tef.TopMost)
        Assert.True(secreta.Visible)
        ' Opening these windows leaves the controls enabled.
        Assert.False(Config.controles_deshabilitados)
        tef.Close()
        secreta.Close()
    End Sub

    ''' <summary>Waits up to 10 s for the report that the program sends after its update check, as at its start.</summary>
    Private Shared Function reporteRecibido(ByVal s As ServidorDeActualizaciones) As String
        Dim r As New Rastrillo
        r.enviarDatos("https://product-site.example/extras/")
        Dim limite As Date = Date.Now.AddSeconds(10)
        ' The server is polled every 50 ms for up to 10 s. Single throws if no report arrived, or
        ' if more than one did.
        While s.reportesRecibidos().Length = 0 AndAlso Date.Now < limite
            Threading.Thread.Sleep(50)
        End While
        Return s.reportesRecibidos().Single()
    End Function

    <Fact>
    Public Sub UpdateCheckShowsBajarUpdateWithNewsWhenServedVersionDiffers()
        Dim s As ServidorDeActualizaciones = servidor("Direct 9.9.999")
        Try
            ' The served version differs from Config.version, so bajarUpdate must open with the
            ' version and the news.
            Config.revisaVersion()
            Dim f As bajarUpdate = abiertos(Of bajarUpdate)().Single()
            Assert.Contains("Direct 9.9.999", f.Controls.Find("Label1", True)(0).Text)
            Assert.Contains("New speakers", f.Controls.Find("TextBox1", True)(0).Text)
            Assert.Equal(Config.servidorDeActualizaciones & "/download/", f.Controls.Find("LinkLabel1", True)(0).Text)
            f.Close()
            Assert.NotEmpty(reporteRecibido(s))
        Finally
            s.detener()
            ' This restores the address from the settings, which ventanaPrincipal set to a local
            ' port where nothing answers.
            Config.servidorDeActualizaciones = Global.Direct.My.Settings.servidorDeActualizaciones
        End Try
    End Sub

    <Fact>
    Public Sub UpdateCheckShowsNothingWhenServedVersionIsThisOne()
        Dim s As ServidorDeActualizaciones = servidor(Config.version)
        Try
            Config.revisaVersion()
            ' When the served version equals Config.version, no bajarUpdate window opens.
            Assert.Empty(abiertos(Of bajarUpdate)())
        Finally
            s.detener()
            Config.servidorDeActualizaciones = Global.Direct.My.Settings.servidorDeActualizaciones
        End Try
    End Sub

    <Fact>
    Public Sub UsageReportReachesServerWithItsFields()
        Dim s As ServidorDeActualizaciones = servidor(Config.version)
        Try
            Dim reporte As String = reporteRecibido(s)
            ' The user and the version are compared in their escaped form and then Regex.Escape'd,
            ' so their characters match literally. For example, a user "user one" must appear as
            ' user%20one.
            Assert.Matches("^key=[^&]+&date=[^&]+&user=" & Text.RegularExpressions.Regex.Escape(Uri.EscapeDataString(Environment.UserName)) & "&os=.+%20" & Text.RegularExpressions.Regex.Escape(Uri.EscapeDataString(Config.version)) & "$", reporte)
        Finally
            s.detener()
            Config.servidorDeActualizaciones = Global.Direct.My.Settings.servidorDeActualizaciones
        End Try
    End Sub
End Class
