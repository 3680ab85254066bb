Imports System.IO

''' <summary>
''' Project files and imports of the main window: the writer of the project text that
''' abre_archivo_proyecto_Direct_007 reads back, the choice of reader by the version line, the open
''' and save dialogs, and the Sketchup and old speaker-list imports.
''' </summary>
Partial Public Class direct
    Inherits System.Windows.Forms.Form

    Public Const VERSION_ARCHIVO_007 As String = "Direct 007"
    Public Const VERSION_ARCHIVO_006 As String = "Direct 006"
    Const SEPARADOR_DE_SECCION As String = "----------------------------------------"

    ''' <summary>
    ''' Fills proyectoEnTexto with the whole project, one value a line, in the order
    ''' abre_archivo_proyecto_Direct_007 reads it after the version line. Nothing is written to disk
    ''' here: the text is also compared to tell whether the project changed. Reserved lines are
    ''' written as "future use n", which the readers take as "default colour" where they check it.
    ''' </summary>
    Public Sub guardaVARIABLE_proyecto_MAIN()
        Dim x, z As Integer
        proyectoEnTexto.Length = 0

        lineaDeProyecto(VERSION_ARCHIVO_007)
        lineaDeProyecto("00")
        lineaDeProyecto(project.numeroDeSpeakers)

        With project.datos
            lineaDeProyecto(.projectName)
            lineaDeProyecto(.projectNumber)
            lineaDeProyecto(.projectClient)
            lineaDeProyecto(.projectAddress)
            lineaDeProyecto(.projectCreatedBy)
            lineaDeProyecto(.projectDate)
            ' The comment is kept on one line; the readers turn "newline" back into line breaks.
            lineaDeProyecto(CStr(.projectComments & "").Replace(ControlChars.CrLf, "newline").Replace(ControlChars.Lf, "newline").Replace(ControlChars.Cr, "newline"))
        End With
        reservaLineas(20)

        lineaDeProyecto(SEPARADOR_DE_SECCION)
        lineaDeProyecto("SPEAKERS")
        lineaDeProyecto("number of speakers")
        lineaDeProyecto(project.numeroDeSpeakers)
        For x = 1 To project.numeroDeSpeakers
            With project.speaker(x)
                lineaDeProyecto(.isOn)
                lineaDeProyecto(.getMute)
                lineaDeProyecto(.getPolarity)
                lineaDeProyecto(.forma.getUbicacionX)
                lineaDeProyecto(.forma.getUbicacionY)
                lineaDeProyecto(.forma.getUbicacionZ)
                lineaDeProyecto(.forma.getRotacion_x)
                lineaDeProyecto(.forma.getRotacion_y)
                lineaDeProyecto(.forma.getRotacion_z)
                lineaDeProyecto(.getGain)
                lineaDeProyecto(.getDelay)
                ' The model's own name, which getModelByName finds again on opening.
                lineaDeProyecto(.modelo.getName)
                lineaDeProyecto(.isUseGlobalCrossover)
                lineaDeProyecto(.getCrossoverIsOn)
                lineaDeProyecto(.get_local_crossover.getFreq_de_corte)
                lineaDeProyecto(.get_local_crossover.getTipo)
                lineaDeProyecto(.get_local_crossover.getOrden)
                lineaDeProyecto(.getSolo)
                lineaDeProyecto(.getLayer)
            End With
            reservaLineas(8)
        Next

        lineaDeProyecto(SEPARADOR_DE_SECCION)
        lineaDeProyecto("MICS")
        lineaDeProyecto("number of mics")
        lineaDeProyecto(project.numeroDeMics)
        For x = 1 To project.numeroDeMics
            With project.mic(x)
                lineaDeProyecto(.isOn)
                lineaDeProyecto(.image.ubicacion.x)
                lineaDeProyecto(.image.ubicacion.y)
                lineaDeProyecto(.image.ubicacion.z)
                lineaDeProyecto(.colorR)
                lineaDeProyecto(.colorG)
                lineaDeProyecto(.colorB)
            End With
            reservaLineas(7)
        Next

        lineaDeProyecto(SEPARADOR_DE_SECCION)
        lineaDeProyecto("AUDIENCES")
        lineaDeProyecto("number of audiences")
        lineaDeProyecto(project.numeroDePlanos)
        For x = 1 To project.numeroDePlanos
            With project.plano(x)
                lineaDeProyecto(.isOn)
                lineaDeProyecto(.ubicacion.x)
                lineaDeProyecto(.ubicacion.y)
                lineaDeProyecto(.ubicacion.z)
                lineaDeProyecto(.nombre)
                lineaDeProyecto(.L)
                lineaDeProyecto(.getAlfa)
                lineaDeProyecto(.ancho1)
                lineaDeProyecto(.ancho2)
                lineaDeProyecto(.getRotacion)
                lineaDeProyecto(.colorR)
                lineaDeProyecto(.colorG)
                lineaDeProyecto(.colorB)
                lineaDeProyecto(.getSolo)
                lineaDeProyecto(.getLayer)
                lineaDeProyecto(.isTransparente)
            End With
            reservaLineas(4)
        Next

        lineaDeProyecto(SEPARADOR_DE_SECCION)
        lineaDeProyecto("GLOBAL CROSSOVER")
        With CType(project.getCrossover, Cross_over)
            lineaDeProyecto(.getFreq_de_corte)
            lineaDeProyecto(.getTipo)
            lineaDeProyecto(.getOrden)
        End With

        lineaDeProyecto(SEPARADOR_DE_SECCION)
        lineaDeProyecto("DRAWING")
        With project.dibujo
            lineaDeProyecto(.numero_de_lineas)
            lineaDeProyecto(.ubicacion.x)
            lineaDeProyecto(.ubicacion.y)
            lineaDeProyecto(.ubicacion.z)
            lineaDeProyecto(.getScale)
            lineaDeProyecto(.getRotationZ)
            For x = 1 To .numero_de_lineas
                lineaDeProyecto(.linea(x).vertice1.x)
                lineaDeProyecto(.linea(x).vertice1.y)
                lineaDeProyecto(.linea(x).vertice1.z)
                lineaDeProyecto(.linea(x).vertice2.x)
                lineaDeProyecto(.linea(x).vertice2.y)
                lineaDeProyecto(.linea(x).vertice2.z)
                lineaDeProyecto(.linea(x).layer)
            Next
        End With

        lineaDeProyecto(SEPARADOR_DE_SECCION)
        lineaDeProyecto("MESH")
        With project.dibujo.mesh
            lineaDeProyecto(.numeroDeTriangulos)
            For x = 1 To .numeroDeTriangulos
                For z = 1 To 3
                    lineaDeProyecto(.tr(x).p(z).x)
                    lineaDeProyecto(.tr(x).p(z).y)
                    lineaDeProyecto(.tr(x).p(z).z)
                Next
                lineaDeProyecto(.tr(x).layer)
                lineaDeProyecto(.tr(x).r)
                lineaDeProyecto(.tr(x).g)
                lineaDeProyecto(.tr(x).b)
            Next
        End With

        lineaDeProyecto(SEPARADOR_DE_SECCION)
        lineaDeProyecto("LAYERS")
        lineaDeProyecto(project.numeroDeLayers)
        For x = 1 To project.numeroDeLayers
            With project.layer(x)
                lineaDeProyecto(.getNombre)
                lineaDeProyecto(.isOn)
                lineaDeProyecto(.getColorR)
                lineaDeProyecto(.getColorG)
                lineaDeProyecto(.getColorB)
            End With
            reservaLineas(20)
        Next

        lineaDeProyecto(SEPARADOR_DE_SECCION)
        lineaDeProyecto("TEXTURE")
        With project.textura
            lineaDeProyecto(.texturaIsCargada)
            If .texturaIsCargada Then
                ' Only the file name: the readers look for the image beside the project file.
                lineaDeProyecto(.textureFileName)
                lineaDeProyecto(.ubicacion.x)
                lineaDeProyecto(.ubicacion.y)
                lineaDeProyecto(.ubicacion.z)
                lineaDeProyecto(.rotacion)
                lineaDeProyecto(.ancho)
            Else
                reservaLineas(6)
            End If
        End With

        lineaDeProyecto(SEPARADOR_DE_SECCION)
        lineaDeProyecto("SETTINGS")
        lineaDeProyecto(Config.transparencyRatio_forAudiences)
        lineaDeProyecto(Config.minimoSplParaColores)
        lineaDeProyecto(Config.rangoDinamicoParaListaDeColoresSPL)
        lineaDeProyecto(Config.minimoSplParaBarras)
        lineaDeProyecto(Config.maximoSplParaBarras)
        lineaDeProyecto(Config.laserEnabled)
        lineaDeProyecto(Config.Ancho_de_cuadrilatero)
        lineaDeProyecto(Config.Ancho_de_cuadrilatero_HD)
        lineaDeProyecto(Config.reduccionRelativa)
    End Sub

    ''' <summary>
    ''' Numbers are written with a period whatever the machine's locale, as Val reads them back.
    ''' </summary>
    Private Sub lineaDeProyecto(ByVal dato As Object)
        proyectoEnTexto.Append(String.Format(System.Globalization.CultureInfo.InvariantCulture, "{0}", dato))
        proyectoEnTexto.Append(ControlChars.CrLf)
    End Sub

    Private Sub reservaLineas(ByVal cuantas As Integer)
        For n As Integer = 1 To cuantas
            lineaDeProyecto("future use " & n)
        Next
    End Sub

    ''' <summary>
    ''' The reader comes already past the version line. Any version other than the two known
    ''' layouts is refused and the project is left as it was.
    ''' </summary>
    Public Sub abreProyectoDirect_DecideVersion(ByVal version As String, ByVal lector As StreamReader, ByVal ruta As String)
        If version = VERSION_ARCHIVO_007 Then
            abre_archivo_proyecto_Direct_007(lector, ruta)
        ElseIf version = VERSION_ARCHIVO_006 Then
            abre_archivo_proyecto_Direct_006(lector, ruta)
        Else
            MsgBox("This file is not a Direct project, or it was saved by a newer version of Direct.")
        End If
    End Sub

    Private Sub manejadorOpenFile()
        ' As with New, the current project may be saved before another one replaces it.
        If Not confirmQuit() Then Exit Sub
        AbreProyectoDirect.Filter = "Open a Direct project |*.jalmeto"
        AbreProyectoDirect.Title = "Open a Direct project"
        AbreProyectoDirect.FileName = ""
        AbreProyectoDirect.RestoreDirectory = True
        AbreProyectoDirect.ShowDialog()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        manejadorOpenFile()
    End Sub

    Public Sub AbreProyectoDirect_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AbreProyectoDirect.FileOk
        Dim sr As New StreamReader(CStr(sender.FileName))
        Dim version As String = sr.ReadLine
        abreProyectoDirect_DecideVersion(version, sr, sender.FileName)
        sr.Close()
        sr.Dispose()
    End Sub

    ''' <summary>
    ''' The text is built again here: confirmQuit puts the earlier text back before it opens this
    ''' dialog.
    ''' </summary>
    Public Sub GuardaProyectoDirect_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GuardaProyectoDirect.FileOk
        guardaVARIABLE_proyecto_MAIN()
        ruta_proyecto_guardado = sender.FileName
        Dim writer2 As New StreamWriter(ruta_proyecto_guardado)
        writer2.Write(proyectoEnTexto)
        writer2.Close()
        writer2.Dispose()
        proyecto_guardado_boolean = True
        Text = Config.version + " - " + ruta_proyecto_guardado
    End Sub

    Private Sub manejadorSketchupFile()
        Dim fDialog As New OpenFileDialog
        fDialog.Filter = "Open a Sketchup model (*.danleyskp)|*.danleyskp"
        fDialog.Title = "Import a Sketchup model"
        fDialog.RestoreDirectory = True
        fDialog.FileName = ""
        If fDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            importaModeloSketchup(fDialog.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Reads the layout Dialogo_exportToSketchup writes: header, "LINEAS", a line count and seven
    ''' lines per line (both ends and the layer), then "FACES", a face count and thirteen lines per
    ''' face (three corners, layer, red, green, blue). The file replaces the project's drawing,
    ''' which is placed at the origin with scale 1 as the coordinates are already in place. Any
    ''' other first line imports nothing, as with cluster files.
    ''' </summary>
    Public Sub importaModeloSketchup(ByVal ruta As String)
        Dim lector As New StreamReader(ruta)
        If lector.ReadLine = "JALMETO_SKETCHUP_101" Then
            Dim x, z, n As Integer
            Dim px1, py1, pz1, px2, py2, pz2 As Double
            With project.dibujo
                .resetDrawing()
                lector.ReadLine()
                n = CInt(Val(lector.ReadLine))
                For x = 1 To n
                    px1 = Val(lector.ReadLine.Replace(",", "."))
                    py1 = Val(lector.ReadLine.Replace(",", "."))
                    pz1 = Val(lector.ReadLine.Replace(",", "."))
                    px2 = Val(lector.ReadLine.Replace(",", "."))
                    py2 = Val(lector.ReadLine.Replace(",", "."))
                    pz2 = Val(lector.ReadLine.Replace(",", "."))
                    .añade_linea(px1, py1, pz1, px2, py2, pz2, lector.ReadLine)
                Next
                .actualizarPuntos()
                .setOn(.numero_de_lineas > 0)

                lector.ReadLine()
                .mesh.numeroDeTriangulos = CInt(Val(lector.ReadLine))
                For x = 1 To .mesh.numeroDeTriangulos
                    .mesh.tr(x) = New Triangulos
                    For z = 1 To 3
                        .mesh.tr(x).p(z).x = Val(lector.ReadLine.Replace(",", "."))
                        .mesh.tr(x).p(z).y = Val(lector.ReadLine.Replace(",", "."))
                        .mesh.tr(x).p(z).z = Val(lector.ReadLine.Replace(",", "."))
                    Next
                    .mesh.tr(x).layer = lector.ReadLine
                    .mesh.tr(x).r = Val(lector.ReadLine)
                    .mesh.tr(x).g = Val(lector.ReadLine)
                    .mesh.tr(x).b = Val(lector.ReadLine)
                Next
                .mesh.setOn(.mesh.numeroDeTriangulos > 0)
            End With
            Manejador.variacion_de_dibujo()
        End If
        lector.Close()
    End Sub

    ''' <summary>
    ''' Typed "ddt" in a 3D view's list. Imports a speaker list of the older program, whose models
    ''' are known only by their old names (Model.getNameOld_Ddt).
    ''' </summary>
    Public Sub manejadorDDT3dfile()
        Dim fDialog As New OpenFileDialog
        fDialog.Filter = "Open a DDT speaker list (*.txt)|*.txt"
        fDialog.Title = "Import a DDT speaker list"
        fDialog.RestoreDirectory = True
        fDialog.FileName = ""
        If fDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            importaListaDDT(fDialog.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Layout: the number of speakers, then four lines per speaker: the old model name and the x,
    ''' y and z of its position. Each speaker is added after the existing ones, switched on, with
    ''' the current model that carries that old name (speakerModel(1) when none does).
    ''' </summary>
    Public Sub importaListaDDT(ByVal ruta As String)
        Dim lector As New StreamReader(ruta)
        Dim n As Integer = CInt(Val(lector.ReadLine))
        For j As Integer = 1 To n
            añadeUnSpeaker()
            With project.speaker(project.numeroDeSpeakers)
                .modelo = Models.getModelByName_OLD_DDT(lector.ReadLine)
                .nombre_modelo = .modelo.getName
                .forma.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
                .forma.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
                .forma.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))
                .setOn(True)
                .actualizar_wireframe()
            End With
        Next
        lector.Close()
        Controles.actualiza_controles()
        Manejador.variacion_en_sistema(False)
    End Sub

End Class
