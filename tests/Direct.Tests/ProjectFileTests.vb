Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Tests that save, open, import and clear projects by calling the main window's file handlers
''' directly, with no dialog shown.
''' </summary>
Public Class ProjectFileTests

    ''' <summary>A project with a speaker, a mic, an audience and a drawing line and face.</summary>
    Private Sub llenaProyecto(ByVal p As Projecto)
        p.speaker(1).setOn(True)
        p.speaker(1).forma.setUbicacion_X(2)
        p.speaker(1).forma.setRotacion_z(30)
        p.speaker(1).setGain(-3)
        p.mic(1).setOn(True)
        p.mic(1).image.setUbicacion_X(12)
        p.mic(1).image.setUbicacion_Y(3)
        p.plano(1).setOn(True)
        p.plano(1).setL(15)
        p.plano(1).actualizar_puntos()
        ' This adds one drawing line on layer Walls, and the next steps give the mesh one face.
        p.dibujo.añade_linea(0, 0, 0, 5, 1, 0, "Walls")
        p.dibujo.actualizarPuntos()
        p.dibujo.mesh.numeroDeTriangulos = 1
        p.dibujo.mesh.tr(1) = New Triangulos
        p.dibujo.mesh.tr(1).p(3).z = 4
        p.dibujo.mesh.tr(1).r = 120
    End Sub

    <Fact>
    Public Sub SaveThenOpenGivesSameTextAndSplAtMic()
        Dim f As direct = ventanaPrincipal()
        llenaProyecto(f.project)
        Dim ruta As String = Path.GetTempFileName()
        ' Calling the FileOk handler with a dialog that only carries the file name saves to that
        ' file without showing the dialog.
        f.GuardaProyectoDirect_FileOk(New SaveFileDialog With {.FileName = ruta}, New CancelEventArgs)
        ' After the save, proyectoEnTexto holds the text that was written, and the file must match
        ' it exactly.
        Dim texto As String = f.proyectoEnTexto.ToString
        Dim spl As Double = splEnMic(f.project)
        Assert.Equal(texto, File.ReadAllText(ruta))

        ' The project is cleared first, so everything compared next comes only from the file.
        proyectoNuevo()
        f.AbreProyectoDirect_FileOk(New OpenFileDialog With {.FileName = ruta}, New CancelEventArgs)

        Assert.Equal(texto, f.proyectoEnTexto.ToString)
        ' The SPL must match to 6 decimal places.
        Assert.Equal(spl, splEnMic(f.project), 6)
        Assert.Equal(ruta, f.ruta_proyecto_guardado)
        Assert.True(f.proyecto_guardado_boolean)
    End Sub

    <Fact>
    Public Sub OlderLayoutOpensThroughDecideVersion()
        Dim f As direct = ventanaPrincipal()
        llenaProyecto(f.project)
        ' This rebuilds proyectoEnTexto from the current project before it is read.
        f.guardaVARIABLE_proyecto_MAIN()
        Dim ruta As String = Path.GetTempFileName()
        ' The header pair "Direct 007"/"00" becomes "Direct 006"/"1". Only that exact pair is
        ' replaced, so any other header would leave the file unchanged.
        File.WriteAllText(ruta, f.proyectoEnTexto.ToString.Replace("Direct 007" & vbCrLf & "00" & vbCrLf, "Direct 006" & vbCrLf & "1" & vbCrLf))
        proyectoNuevo()

        Dim lector As New StreamReader(ruta)
        ' The first line is passed as the version, and the reader continues from the next line.
        f.abreProyectoDirect_DecideVersion(lector.ReadLine, lector, ruta)

        Assert.Equal(2.0, CDbl(f.project.speaker(1).forma.getUbicacionX))
        Assert.Equal(1, f.project.dibujo.numero_de_lineas)
        Assert.Equal("Walls", f.project.dibujo.linea(1).layer)
        ' Once opened, the project is rewritten with the current header.
        Assert.StartsWith("Direct 007", f.proyectoEnTexto.ToString)
    End Sub

    <Fact>
    Public Sub UnknownVersionChangesNothing()
        Dim f As direct = ventanaPrincipal()
        llenaProyecto(f.project)
        f.guardaVARIABLE_proyecto_MAIN()
        Dim antes As String = f.proyectoEnTexto.ToString
        Dim guardado As Boolean = f.proyecto_guardado_boolean
        Dim ruta As String = Path.GetTempFileName()
        File.WriteAllText(ruta, "Direct 099" & vbCrLf & "0" & vbCrLf)

        Dim lector As New StreamReader(ruta)
        ' contesta clicks OK on every modal window the unknown version raises. Disposing the timer
        ' at End Using stops it.
        Using contestador As Timer = contesta("OK", New List(Of String))
            f.abreProyectoDirect_DecideVersion(lector.ReadLine, lector, ruta)
        End Using
        ' Closing the reader releases the temporary file.
        lector.Close()

        ' The text is rebuilt, so any change to the project would show up in the comparison.
        f.guardaVARIABLE_proyecto_MAIN()
        Assert.Equal(antes, f.proyectoEnTexto.ToString)
        Assert.Equal(guardado, f.proyecto_guardado_boolean)
    End Sub

    <Fact>
    Public Sub ExportedWireframeImportsBackWithSameLinesAndFaces()
        Dim f As direct = ventanaPrincipal()
        Dim ruta As String = Path.GetTempFileName()
        ' The layout Dialogo_exportToSketchup writes: two lines and one face.
        File.WriteAllLines(ruta, {"JALMETO_SKETCHUP_101", "LINEAS", "2",
                                  "0", "0", "0", "4", "0", "0", "Wireframe",
                                  "4", "0", "0", "4", "3.5", "2", "Audiences",
                                  "FACES", "1",
                                  "0", "0", "0", "4", "0", "0", "4", "3.5", "2", "Wireframe", "10", "20", "30"})

        f.importaModeloSketchup(ruta)

        Dim d As Dibujo_de_direct = f.project.dibujo
        Assert.Equal(2, d.numero_de_lineas)
        Assert.Equal(3.5, d.linea(2).p2.y)
        Assert.Equal("Audiences", d.linea(2).layer)
        Assert.Equal(1, d.mesh.numeroDeTriangulos)
        Assert.Equal(2.0, CDbl(d.mesh.tr(1).p(3).z))
        Assert.Equal(30, CInt(d.mesh.tr(1).b))
        ' Importing a face also switches the mesh on.
        Assert.True(CBool(d.mesh.isOn))
    End Sub

    <Fact>
    Public Sub DdtListAddsSpeakersByOldModelName()
        Dim f As direct = ventanaPrincipal()
        Dim antes As Integer = f.project.numeroDeSpeakers
        Dim ruta As String = Path.GetTempFileName()
        ' The list holds a count, a model name and three numbers. The stored model name is the
        ' name's last word, and the second number becomes Y.
        File.WriteAllLines(ruta, {"1", "Jalmeto SH60", "3", "-2", "1.5"})

        f.importaListaDDT(ruta)

        ' Imported speakers are appended after the existing ones.
        Dim s As Speakers = f.project.speaker(antes + 1)
        Assert.Equal("SH60", CStr(s.modelo.getName))
        Assert.Equal(-2.0, CDbl(s.forma.getUbicacionY))
        Assert.True(CBool(s.isOn))
    End Sub

    <Fact>
    Public Sub NewClearsTheProject()
        Dim f As direct = ventanaPrincipal()
        llenaProyecto(f.project)
        ' A project file with fewer speakers and audiences than a new one: once it is open, New adds their rows.
        Dim filas() As Integer = {f.project.numeroDeSpeakers, f.project.numeroDePlanos}
        ' Counts are lowered only for the save, so the file has 3 speakers and 2 audiences, and
        ' they are restored before the main window is touched again.
        f.project.numeroDeSpeakers = 3
        f.project.numeroDePlanos = 2
        Dim ruta As String = Path.GetTempFileName()
        f.GuardaProyectoDirect_FileOk(New SaveFileDialog With {.FileName = ruta}, New CancelEventArgs)
        f.project.numeroDeSpeakers = filas(0)
        f.project.numeroDePlanos = filas(1)
        proyectoNuevo()
        f.AbreProyectoDirect_FileOk(New OpenFileDialog With {.FileName = ruta}, New CancelEventArgs)

        ' Button7 must bring back the default counts and place the new last rows in the main
        ' window's location panels.
        CType(f.Controls.Find("Button7", True)(0), Button).PerformClick()

        Assert.Equal(f.project.numero_por_defecto_de_speakers, f.project.numeroDeSpeakers)
        Assert.Same(f.panel_speakers_location, Controles.c_speaker(f.project.numeroDeSpeakers).panelubicacion.Parent)
        Assert.Equal(f.project.numero_por_defecto_de_audiencias, f.project.numeroDePlanos)
        Assert.Same(f.panel_audiences_location, Controles.c_audiencia(f.project.numeroDePlanos).panel_de_ubicacion.Parent)
        Assert.False(CBool(f.project.speaker(1).isOn))
        Assert.Equal(0, f.project.dibujo.numero_de_lineas)
        Assert.Equal("", f.ruta_proyecto_guardado)
        Assert.False(f.proyecto_guardado_boolean)
        ' An untouched New is the project of a fresh start, so closing asks nothing.
        f.guardaVARIABLE_proyecto_MAIN()
        ' The text must equal the one kept after Load.
        Assert.Equal(f.proyecto_nuevo_after_load, f.proyectoEnTexto.ToString)
    End Sub

End Class
