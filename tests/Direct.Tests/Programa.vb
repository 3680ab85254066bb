''' <summary>
''' The program as its start joins it: one main window, the default instance (My.Forms.direct) that
''' My.MyApplication shows. Its Load initialises the shared state (colours, bands, models, Config) and
''' builds the one project, its rows and its views.
''' </summary>
Module Programa

    Public ReadOnly Property formas As Global.Direct.My.MyProject.MyForms
        Get
            Return Global.Direct.My.MyProject.Forms
        End Get
    End Property

    Public Function ventanaPrincipal() As Global.Direct.direct
        If formas.m_direct Is Nothing Then
            ' The update check and the usage report go to this machine, where nothing answers.
            Global.Direct.My.Settings.servidorDeActualizaciones = "http://127.0.0.1:9"
            ' As at the program's start, until the window's Load ends.
            Config.controles_deshabilitados = True
            formas.direct.Show()
            Application.DoEvents()
        End If
        Return formas.direct
    End Function

    ''' <summary>
    ''' File > New, after a save to a scratch file so that no question stops it: the main window's
    ''' project, cleared with its rows and views.
    ''' </summary>
    Public Function proyectoNuevo() As Projecto
        Dim f As Global.Direct.direct = ventanaPrincipal()
        f.GuardaProyectoDirect_FileOk(New SaveFileDialog With {.FileName = IO.Path.GetTempFileName()}, New ComponentModel.CancelEventArgs)
        f.NewToolStripMenuItem.PerformClick()
        Return f.project
    End Function

    Public Function buscar(Of T As Control)(ByVal dentro As Control, ByVal nombre As String) As T
        Return CType(dentro.Controls.Find(nombre, True)(0), T)
    End Function

    ''' <summary>The level at mic 1, after the project decides which speakers and mics count.</summary>
    Public Function splEnMic(ByVal p As Projecto) As Double
        p.autorizacionDeCajas()
        Return p.calculaSPLPonderado(p.mic(1).image.ubicacion, 0)
    End Function

    ''' <summary>Answers the next file dialog with the given file, as the user types it and clicks Open or Save.</summary>
    Public Sub eligeArchivo(ByVal ruta As String)
        Dim reloj As New Timer With {.Interval = 300}
        AddHandler reloj.Tick, Sub()
                                   For Each ventana As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If ventana.Modal Then
                                           reloj.Stop()
                                           ventana.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = ruta
                                           ventana.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                                       End If
                                   Next
                               End Sub
        reloj.Start()
    End Sub

    ''' <summary>
    ''' Until disposed, answers every modal window the next calls show: clicks its button with the
    ''' given text, or closes it. Keeps the titles of the windows it answered.
    ''' </summary>
    Public Function contesta(ByVal respuesta As String, ByVal titulos As List(Of String)) As Timer
        Dim reloj As New Timer With {.Interval = 200}
        AddHandler reloj.Tick, Sub()
                                   For Each ventana As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If ventana.Modal Then
                                           titulos.Add(ventana.Text & ": " & String.Join(" ", ventana.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                           Dim boton As Button = ventana.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = respuesta)
                                           If boton IsNot Nothing Then boton.PerformClick() Else ventana.Close()
                                       End If
                                   Next
                               End Sub
        reloj.Start()
        Return reloj
    End Function

End Module
