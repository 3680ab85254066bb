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

End Module
