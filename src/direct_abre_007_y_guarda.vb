Imports System.IO

Partial Public Class direct
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads a project file whose fields sit one per line in a fixed order, so every ReadLine must
    ''' match the writer's sequence; an extra or missing read shifts every later field. The sections
    ''' run in this order: header and metadata, speakers, mics, audience planes, global crossover,
    ''' drawing lines, mesh triangles, layers, texture and display settings. The reader is then
    ''' closed and the controls are rebuilt. The project's path, ruta, is used to find the texture
    ''' and to set the title and the saved-file state.
    ''' </summary>
    Public Sub abre_archivo_proyecto_Direct_007(ByVal lector As System.IO.StreamReader, ByVal ruta As String)
        ' While this flag is True, handlers such as NumericUpDown1_ValueChanged exit early, so
        ' values pushed into controls during loading do not write preferences back. The flag is
        ' cleared again only at the end of this method.
        Config.controles_deshabilitados = True
        project.apagaTexturas()
        Manejador.texturaReemplazada()

        Manejador.apagaAuto()

        Controles.preparacion_cambio_de_project()

        ' Item counts are taken before loading so the code near the end places new control rows
        ' only for items beyond the old count. For example, 3 speakers before and 5 in the file
        ' means only rows 4 and 5 are placed.
        Dim cuentaSpeakers As Integer = project.numeroDeSpeakers
        Dim cuentaMics As Integer = project.numeroDeMics
        Dim cuentaPlanos As Integer = project.numeroDePlanos

        Dim a As String
        Dim b As String
        Dim c As String
        Dim d As String
        Dim e As String
        Dim f As String
        Dim g As String
        Dim h As String
        Dim i As String
        Dim j As String
        Dim str_r As String
        Dim str_g As String
        Dim str_b As String

        ' Only consumed to advance the reader, like the following line; neither value is checked
        ' here.
        a = lector.ReadLine                             'Direct 005 - 0 or Direct 006 - 1 or Direct 007 - 00

        b = lector.ReadLine

        d = lector.ReadLine                             'nombre proyecto
        e = lector.ReadLine                             'nombre cliente
        f = lector.ReadLine                             'nombre project
        g = lector.ReadLine                             'ciudad
        h = lector.ReadLine                             'pais
        i = lector.ReadLine                             'datestring

        ' The comment is stored on a single line, with the word "newline" in place of each line
        ' break, so it can be read with one ReadLine; the Replace turns each occurrence back into
        ' CR+LF.
        c = lector.ReadLine                             'comentario cargado
        c = c.Replace("newline", ControlChars.NewLine)
        j = c

        project.setData(d, e, f, g, h, i, j)

        Dim x As Integer        'variables contadoras para los bucles
        Dim z As Integer

        ' Twenty reserved lines, then three section lines, come before the speaker count and are
        ' read only to keep the position.
        For z = 1 To 20
            a = lector.ReadLine
        Next

        a = lector.ReadLine
        a = lector.ReadLine
        a = lector.ReadLine

        ' The speaker count is applied to the project before the loop, and the loop then fills
        ' speakers 1 to that count, so indices are 1-based.
        Dim numeroSpeakersLeidos As Integer = CDbl(lector.ReadLine)      'MERE. OJO CON LOS DECIMALES
        project.setNumero_maximo_de_speaker(numeroSpeakersLeidos)

        For x = 1 To numeroSpeakersLeidos
            b = lector.ReadLine
            ' Only the exact texts "True" or "true" turn a flag on; any other text, such as "TRUE"
            ' or "1", gives False. The same rule is used for every boolean below.
            If b.Equals("True") Or b.Equals("true") Then
                project.speaker(x).estado = True
            Else : project.speaker(x).estado = False
            End If

            b = lector.ReadLine
            If b = ("True") Or b.Equals("true") Then
                project.speaker(x).setMute(True)
            Else : project.speaker(x).setMute(False)
            End If

            c = lector.ReadLine
            If c = ("True") Or c.Equals("true") Then
                project.speaker(x).setPolarity(True)
            Else : project.speaker(x).setPolarity(False)
            End If

            ' Commas are turned into dots because Val only accepts a dot as the decimal separator,
            ' whatever the culture. For example, "1,5" becomes "1.5" and gives 1.5, while
            ' Val("1,5") would give 1.
            project.speaker(x).forma.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(x).forma.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(x).forma.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(x).forma.setRotacion_x(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(x).forma.setRotacion_y(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(x).forma.setRotacion_z(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(x).setGain(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(x).setDelay(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(x).nombre_modelo = lector.ReadLine
            ' The model object is looked up by the name just read, so the stored name must match a
            ' name that Models knows.
            project.speaker(x).modelo = Models.getModelByName(CStr(project.speaker(x).nombre_modelo))
            c = lector.ReadLine

            If c = ("True") Or c.Equals("true") Then
                project.speaker(x).setUseGlobalCrossover(True)
            Else : project.speaker(x).setUseGlobalCrossover(False)
            End If
            c = lector.ReadLine

            If c = ("True") Or c.Equals("true") Then
                project.speaker(x).set_crossover_On(True)
            Else : project.speaker(x).set_crossover_On(False)
            End If

            project.speaker(x).setFreqCrossoverPropio(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(x).setTipoCrossoverPropio(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(x).setOrdenCrossoverPropio(Val(lector.ReadLine.Replace(",", ".")))
            ' This line is consumed without use, and solo is then forced off whatever the file
            ' holds, so a loaded project never starts with a soloed speaker.
            a = lector.ReadLine
            project.speaker(x).setSolo(False)
            ' The layer number is read with Val and no comma replacement, unlike the neighbouring
            ' numeric fields.
            project.speaker(x).setLayer(Val(lector.ReadLine))
            ' Each speaker block is 27 lines: 3 flags, 6 pose values, gain, delay, model name, 2
            ' crossover flags, 3 crossover values, 1 skipped line, layer and these 8 reserved
            ' lines.
            For z = 1 To 8
                a = lector.ReadLine
            Next
        Next

        ' Three section lines separate the speaker blocks from the mic count.
        a = lector.ReadLine             'empiezan los mics
        a = lector.ReadLine
        a = lector.ReadLine


        project.setNumero_maximo_de_mics(Val(lector.ReadLine.Replace(",", ".")))
        ' The loop bound is read back from project.numeroDeMics after the setter, not taken from
        ' the raw file value.
        For x = 1 To project.numeroDeMics
            b = lector.ReadLine
            If b = ("True") Or b.Equals("true") Then
                project.mic(x).setOn(True)        ' ESTABLECER ESTADO
            Else : project.mic(x).setOn(False)        ' ESTABLECER ESTADO
            End If
            project.mic(x).image.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
            project.mic(x).image.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
            project.mic(x).image.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))

            str_r = lector.ReadLine
            str_g = lector.ReadLine
            str_b = lector.ReadLine
            ' Each mic is given its 1-based index as its own number, matching its position in
            ' project.mic.
            project.mic(x).numero_propio = x

            ' A red value of "12345678910" or "future use 1" marks a file with no stored mic
            ' colour, so the default colour is used. The green and blue lines have already been
            ' read in both cases, so the position stays aligned.
            If str_r.Equals("12345678910") Or str_r.Equals("future use 1") Then
                project.mic(x).setDefaultColor()
            Else
                project.mic(x).setColorR(Val(str_r))
                project.mic(x).setColorG(Val(str_g))
                project.mic(x).setColorB(Val(str_b))
            End If

            ' With the status, position and colour lines, each mic block is 14 lines.
            For z = 1 To 7    'porque ya hice 3 lecturas antes
                a = lector.ReadLine
            Next
        Next


        a = lector.ReadLine                     'empiezan los planos
        a = lector.ReadLine
        a = lector.ReadLine

        ' The audience-plane count uses the same comma handling as the other numeric fields, and
        ' the loop again reads its bound back from the project.
        project.setNumero_maximo_de_audiencias(Val(lector.ReadLine.Replace(",", ".")))

        For x = 1 To project.numeroDePlanos
            b = lector.ReadLine
            If b = ("True") Or b.Equals("true") Then
                project.plano(x).setOn(True)        ' ESTABLECER ESTADO
            Else : project.plano(x).setOn(False)        ' ESTABLECER ESTADO
            End If

            project.plano(x).setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(x).setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(x).setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(x).setNombre(CStr(lector.ReadLine))
            project.plano(x).setL(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(x).setAlfa(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(x).setAncho1(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(x).setAncho2(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(x).setRotacion(Val(lector.ReadLine.Replace(",", ".")))

            ' Points are recomputed right after position, size and rotation are set, so the
            ' plane's shape matches the values just loaded before colour and layer are applied.
            project.plano(x).actualizar_puntos()

            str_r = CStr(lector.ReadLine)
            str_g = CStr(lector.ReadLine)
            str_b = CStr(lector.ReadLine)

            ' For planes only "future use 1" marks a missing colour; in that case the shared
            ' default audience colour is applied.
            If str_r.Equals("future use 1") Then
                project.plano(x).setColor(Colores.audienciasColorPorDefecto)
            Else
                project.plano(x).setColorR(Val(str_r))          'colores en 3d
                project.plano(x).setColorG(Val(str_g))
                project.plano(x).setColorB(Val(str_b))
            End If
            ' This line is consumed and not used.
            b = lector.ReadLine       'OJO !!!!!!!!!!!!!!!!!!!!!!!!!!

            ' Solo is forced off, as it is for speakers.
            project.plano(x).setSolo(False)
            project.plano(x).setLayer(Val(lector.ReadLine))

            b = lector.ReadLine
            If b = ("True") Or b.Equals("true") Then
                project.plano(x).isTransparente = True
            Else : project.plano(x).isTransparente = False
            End If

            ' Each plane block is 20 lines: status, 3 coordinates, name, 5 shape values, 3
            ' colours, 1 discarded line, layer, transparency and these 4 reserved lines.
            For z = 1 To 4    'porque ya hice 5 lecturas antes
                a = lector.ReadLine
            Next
        Next

        ' Two section lines come before the global crossover, whose frequency, type and order are
        ' read in that order.
        a = lector.ReadLine
        a = lector.ReadLine                 'LEE EL CROSSOVER
        With CType(project.getCrossover, Cross_over)                   'REALIZAR LECTURA DE AV E IMAGEN DE CROSSOVER PROPIO
            .setFreq_de_corte(Val(lector.ReadLine.Replace(",", ".")))
            .setType(Val(lector.ReadLine.Replace(",", ".")))
            .setOrden(Val(lector.ReadLine.Replace(",", ".")))
        End With

        a = lector.ReadLine
        a = lector.ReadLine

        ' The line count is zeroed before adding, so añade_linea fills the drawing from empty and
        ' lines already in the drawing are dropped.
        project.dibujo.setNumeroDeLineas(0)         'siempre sacrifica las lineas existentes cuando se importa project viejo
        ' z is reused here as the drawing's line count and serves as the loop bound. Val returns a
        ' Double, which is rounded when stored in the Integer z.
        z = Val(lector.ReadLine.Replace(",", "."))

        project.dibujo.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setScale(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setRotationZ(Val(lector.ReadLine.Replace(",", ".")))
        Dim px1 As Double
        Dim px2 As Double
        Dim py1 As Double
        Dim py2 As Double
        Dim pz1 As Double
        Dim pz2 As Double
        Dim layer As String

        ' Each drawing line takes 7 lines of the file: start x, y, z, end x, y, z and a layer
        ' name. For example, a count of 2 consumes 14 lines.
        For x = 1 To z
            px1 = Val(lector.ReadLine.Replace(",", "."))
            py1 = Val(lector.ReadLine.Replace(",", "."))
            pz1 = Val(lector.ReadLine.Replace(",", "."))

            px2 = Val(lector.ReadLine.Replace(",", "."))
            py2 = Val(lector.ReadLine.Replace(",", "."))
            pz2 = Val(lector.ReadLine.Replace(",", "."))

            layer = lector.ReadLine

            project.dibujo.añade_linea(px1, py1, pz1, px2, py2, pz2, layer)
        Next

        ' The count is set again after the lines are added, so numero_de_lineas matches the z
        ' lines read before points are rebuilt.
        project.dibujo.setNumeroDeLineas(CInt(z))
        project.dibujo.actualizarPuntos()


        ' The drawing is only switched on here and never off; with zero lines, setOn is not called
        ' and the drawing keeps its earlier state.
        If project.dibujo.numero_de_lineas > 0 Then
            project.dibujo.setOn(True)
        End If

        ' m1 refers to the drawing's own mesh, so filling it changes project.dibujo directly;
        ' resetMesh empties it before the triangles are read.
        Dim m1 As MeshDirect = project.dibujo.mesh

        m1.resetMesh()

        a = lector.ReadLine
        a = lector.ReadLine

        ' The triangle count is read with comma handling, and the mesh is shown only when that
        ' count is above zero.
        m1.numeroDeTriangulos = Val(lector.ReadLine.Replace(",", "."))

        If m1.numeroDeTriangulos > 0 Then
            m1.setOn(True)
        End If

        For x = 1 To m1.numeroDeTriangulos

            ' A fresh Triangulos is made for each slot, so nothing is kept from a previous
            ' project. Each triangle takes 13 lines: 9 coordinates, a layer name and the colours
            ' r, g and b.
            m1.tr(x) = New Triangulos

            m1.tr(x).p(1).x = Val(lector.ReadLine.Replace(",", "."))
            m1.tr(x).p(1).y = Val(lector.ReadLine.Replace(",", "."))
            m1.tr(x).p(1).z = Val(lector.ReadLine.Replace(",", "."))
            m1.tr(x).p(2).x = Val(lector.ReadLine.Replace(",", "."))
            m1.tr(x).p(2).y = Val(lector.ReadLine.Replace(",", "."))
            m1.tr(x).p(2).z = Val(lector.ReadLine.Replace(",", "."))
            m1.tr(x).p(3).x = Val(lector.ReadLine.Replace(",", "."))
            m1.tr(x).p(3).y = Val(lector.ReadLine.Replace(",", "."))
            m1.tr(x).p(3).z = Val(lector.ReadLine.Replace(",", "."))

            m1.tr(x).layer = lector.ReadLine

            m1.tr(x).r = Val(lector.ReadLine.Replace(",", "."))
            m1.tr(x).g = Val(lector.ReadLine.Replace(",", "."))
            m1.tr(x).b = Val(lector.ReadLine.Replace(",", "."))

        Next

        a = lector.ReadLine

        a = lector.ReadLine
        ' Two section lines come before the layer count. Each layer block is 25 lines: name, on
        ' flag, r, g, b and 20 reserved lines.
        project.numeroDeLayers = Val(lector.ReadLine)

        For x = 1 To project.numeroDeLayers

            project.layer(x).setNombre(lector.ReadLine)
            b = lector.ReadLine
            If b = ("True") Or b.Equals("true") Then
                project.layer(x).setOn(True)
            Else : project.layer(x).setOn(False)
            End If
            project.layer(x).setColorR(Val(lector.ReadLine))
            project.layer(x).setColorG(Val(lector.ReadLine))
            project.layer(x).setColorB(Val(lector.ReadLine))

            For z = 1 To 20    'leer espacios vacios reservados para data no usada en version 0.01
                a = lector.ReadLine
            Next
        Next

        ' The texture section begins with two section lines and the flag that says whether a
        ' texture is stored.
        a = lector.ReadLine
        a = lector.ReadLine
        b = lector.ReadLine

        If b = ("True") Or b.Equals("true") Then
            project.textura.texturaIsCargada = True
        Else : project.textura.texturaIsCargada = False
        End If

        ' The texture file name is resolved against the project's folder. For example,
        ' folder\proj.jalmeto with tex.png gives folder\tex.png, so the image must sit beside the
        ' project file.
        If project.textura.texturaIsCargada Then
            project.textura.textureFileName = lector.ReadLine
            project.textura.texturePath = Path.Combine(Path.GetDirectoryName(ruta), project.textura.textureFileName)

            If System.IO.File.Exists(project.textura.texturePath) Then
                ' The bitmap is opened only to read its width and height, and it is disposed at
                ' once so the image file is not kept locked.
                Dim bm_texture As New System.Drawing.Bitmap(project.textura.texturePath)

                project.textura.anchoBitmap = bm_texture.Width
                project.textura.largoBitmap = bm_texture.Height
                bm_texture.Dispose()

                ' Position, rotation and width are read only when the image exists; otherwise the
                ' same 5 lines are skipped below, so the texture block always takes 6 lines after
                ' the flag.
                project.textura.ubicacion.x = Val(lector.ReadLine)
                project.textura.ubicacion.y = Val(lector.ReadLine)
                project.textura.ubicacion.z = Val(lector.ReadLine)
                project.textura.rotacion = Val(lector.ReadLine)
                project.textura.ancho = Val(lector.ReadLine)
                project.textura.actualizarPuntos()
            Else
                ' The loaded flag is cleared so other views do not try to load the missing image.
                MsgBox("Texture file lost. The image file must be located within the same folder as the project file. If the project and texture file are in a zip file, first unzip the complete file to a folder. Don`t save changes.")
                project.textura.texturaIsCargada = False
                For z = 1 To 5
                    a = lector.ReadLine
                Next
            End If
        Else
            ' With no texture stored, the name and the 5 values still take up 6 lines, which are
            ' skipped here.
            For z = 1 To 6    'leer espacios vacios reservados para data no usada en version 0.01
                a = lector.ReadLine
            Next
        End If

        ' The two section lines are followed by display and SPL settings. They go into the global
        ' Config, so opening a project changes these application-wide values.
        a = lector.ReadLine
        a = lector.ReadLine
        Config.transparencyRatio_forAudiences = Val(lector.ReadLine)
        Config.minimoSplParaColores = Val(lector.ReadLine)
        Config.rangoDinamicoParaListaDeColoresSPL = Val(lector.ReadLine)
        Config.minimoSplParaBarras = Val(lector.ReadLine)
        Config.maximoSplParaBarras = Val(lector.ReadLine)

        b = lector.ReadLine
        If b = ("True") Or b.Equals("true") Then
            Config.laserEnabled = True
        Else : Config.laserEnabled = False
        End If
        Config.Ancho_de_cuadrilatero = Val(lector.ReadLine)
        Config.Ancho_de_cuadrilatero_HD = Val(lector.ReadLine)
        Config.reduccionRelativa = Val(lector.ReadLine)
        ' Audience planes that are on are recomputed once the width and reduction settings just
        ' read are in Config.
        For i4 As Integer = 1 To acceso.project.numeroDePlanos
            If acceso.project.plano(i4).isOn Then
                acceso.project.plano(i4).actualizar_puntos()
            End If
        Next

        ' The reader is closed after the last expected field; any further lines in the file are
        ' ignored.
        lector.Close()

        ' Controls are adapted to the loaded project before rows are positioned for items beyond
        ' the counts taken at the start. When the file has fewer items, no rows are positioned.
        Controles.adaptarse_a_project(project)
        Controles.actualiza_controles()
        If project.numeroDeSpeakers > cuentaSpeakers Then
            For i2 As Integer = cuentaSpeakers + 1 To project.numeroDeSpeakers
                ubica_control_speaker_por_numero(i2)
            Next
        End If

        If project.numeroDeMics > cuentaMics Then
            For i2 As Integer = cuentaMics + 1 To project.numeroDeMics
                ubica_control_mic_por_numero(i2)
            Next
        End If

        If project.numeroDePlanos > cuentaPlanos Then
            For i2 As Integer = cuentaPlanos + 1 To project.numeroDePlanos
                ubica_control_audiencia_por_numero(i2)
            Next
        End If

        ' The loaded state is serialized into proyectoEnTexto; this snapshot is the baseline the
        ' close and New checks compare against, so closing an untouched project does not prompt.
        ' The path is then stored, the project is marked as saved and the title becomes version
        ' plus path.
        guardaVARIABLE_proyecto_MAIN()
        ruta_proyecto_guardado = ruta
        proyecto_guardado_boolean = True
        Text = Config.version + " - " + ruta

        Manejador.variacion_en_sistema(False)

        ' Undo history is cleared so that undo cannot step back into the previously open project.
        Manejador.resetUndo()       'BORRAR HISTORY DE UNDO
        Manejador.variacion_en_BARRA_spl()
        Config.controles_deshabilitados = False
    End Sub
    ''' <summary>
    ''' Public entry point that lets other classes start the same save as the Save menu item.
    ''' </summary>
    Public Sub externoManejadorSaveFile()
        manejadorSaveFile()
    End Sub
    ''' <summary>
    ''' The project is serialized first, so the text written is the current state. A project never
    ''' saved goes through the save dialog. Otherwise the existing file is deleted and the whole
    ''' text is written to the stored path, followed by Close and Dispose.
    ''' </summary>
    Private Sub manejadorSaveFile()
        guardaVARIABLE_proyecto_MAIN()
        If proyecto_guardado_boolean = False Then
            GuardaProyectoDirect.Filter = "Save a Direct project |*.jalmeto"
            GuardaProyectoDirect.Title = "Save a Direct project"
            GuardaProyectoDirect.FileName = ""
            GuardaProyectoDirect.RestoreDirectory = True
            GuardaProyectoDirect.ShowDialog()
        Else
            If My.Computer.FileSystem.FileExists(ruta_proyecto_guardado) Then
                My.Computer.FileSystem.DeleteFile(ruta_proyecto_guardado)
            End If
            Dim writer2 As System.IO.StreamWriter
            writer2 = New StreamWriter(ruta_proyecto_guardado)
            writer2.Write(proyectoEnTexto)
            writer2.Close()
            writer2.Dispose()
            proyecto_guardado_boolean = True
        End If
    End Sub
    ''' <summary>
    ''' Clearing the saved flag first sends Save As down the dialog path, so a new location is asked
    ''' for, unless guardaVARIABLE_proyecto_MAIN itself sets the flag again.
    ''' </summary>
    Private Sub manejadorSaveAs()
        proyecto_guardado_boolean = False
        guardaVARIABLE_proyecto_MAIN()
        If proyecto_guardado_boolean = False Then
            GuardaProyectoDirect.Filter = "Save a Direct project |*.jalmeto"       'selecciona extension de archivo
            GuardaProyectoDirect.Title = "Save a Direct project"    'pone titulo a la ventana
            GuardaProyectoDirect.FileName = ""
            GuardaProyectoDirect.RestoreDirectory = True
            GuardaProyectoDirect.ShowDialog()
        Else
            If My.Computer.FileSystem.FileExists(ruta_proyecto_guardado) Then
                My.Computer.FileSystem.DeleteFile(ruta_proyecto_guardado)
            End If
            Dim writer2 As System.IO.StreamWriter
            writer2 = New StreamWriter(ruta_proyecto_guardado)
            writer2.Write(proyectoEnTexto)
            writer2.Close()
            writer2.Dispose()
            proyecto_guardado_boolean = True
        End If
    End Sub
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        manejadorSaveFile()
    End Sub
    ''' <summary>
    ''' This handler returns at once while controles_deshabilitados is set. Otherwise the new
    ''' minimum SPL for colours is stored, preferences are saved and the SPL bar is redrawn;
    ''' sender.value is read late-bound.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Config.controles_deshabilitados Then
            Exit Sub
        End If

        Config.minimoSplParaColores = sender.value
        Config.guardarPreferencias()
        Manejador.variacion_en_BARRA_spl()
    End Sub
    ''' <summary>
    ''' The stored text is compared with a fresh serialization, and the save dialog opens only if
    ''' they differ. Unlike confirmQuit, this leaves proyectoEnTexto holding the fresh text.
    ''' </summary>
    Private Sub cuidado_con_los_cambios()
        Dim ProyectoTemporal1 As String
        Dim ProyectoTemporal2 As String
        ProyectoTemporal1 = proyectoEnTexto.ToString
        guardaVARIABLE_proyecto_MAIN()
        ProyectoTemporal2 = proyectoEnTexto.ToString
        Dim resultado As Boolean = False
        If ProyectoTemporal1.Equals(ProyectoTemporal2) = False Then

            GuardaProyectoDirect.ShowDialog()
        End If
    End Sub
    Private Function confirmQuit()
        'permite confirmar si el proyecto ha sido guardadoantes de seguir con el paso de seguridad en la funcion de new file
        Dim ProyectoTemporal1 As String
        ' confirmQuit returns True when the caller may go on and False when it should stop.
        Dim ProyectoTemporal2 As String
        ProyectoTemporal1 = proyectoEnTexto.ToString
        guardaVARIABLE_proyecto_MAIN()
        ProyectoTemporal2 = proyectoEnTexto.ToString
        ' The earlier snapshot is put back into the builder, so this check does not move the
        ' baseline. Without this, a later check would compare against the text just built and see
        ' no change.
        proyectoEnTexto.Length = 0
        proyectoEnTexto.Append(ProyectoTemporal1)

        ' No prompt is shown if the project is saved and unchanged, or if its text equals
        ' proyecto_nuevo_after_load, the state of an untouched new project.
        If proyecto_guardado_boolean = True Then
            If ProyectoTemporal1.Equals(ProyectoTemporal2) Then
                Return (True)
            End If
        End If

        If ProyectoTemporal2.Equals(proyecto_nuevo_after_load) Then
            Return (True)
        End If

        Dim selection As System.Windows.Forms.DialogResult

        ' The result is matched by its enum name as text: "Yes", "No" or "Cancel".
        selection = MessageBox.Show("Save Project before close?", "Direct", MessageBoxButtons.YesNoCancel)  'abre una ventana de opciones preguntando como continuar

        'segun la respuesta ejecuta las diferentes posibilidades
        Select Case selection.ToString
            Case "Yes"
                If proyecto_guardado_boolean Then      'verifica que el proyecto haya sido guardado antes, y si lo ha sido entonces guarda la informacion actualizada.
                    ' The project is serialized again because the restore above left the old
                    ' snapshot in the builder.
                    guardaVARIABLE_proyecto_MAIN()
                    Dim writer2 As System.IO.StreamWriter
                    writer2 = New StreamWriter(ruta_proyecto_guardado)
                    writer2.Write(proyectoEnTexto)
                    writer2.Close()
                    writer2.Dispose()
                Else                                    'si es la primera vez que se va a guardar el proyecto abre una ventana dialogo de escritura para que se busque el sitio donde guardarlo.
                    ' For a project never saved, the caller is stopped unless the save dialog is
                    ' confirmed with OK.
                    If GuardaProyectoDirect.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return (False)
                End If
                Return (True)
            Case "No"
                Return (True)
            Case "Cancel"
                Return (False)
            Case Else
        End Select

    End Function
    ''' <summary>
    ''' Starts a new project only after confirmQuit allows it, then resets the project, report data,
    ''' SPL bars and texture before the controls are adapted.
    ''' </summary>
    Private Sub manejadorNewFile()
        Dim quit As Boolean = True
        If confirmQuit() Then              'esto asegura que el proyecto se guarde si o si antes de ser cerrado.
            quit = True
        Else : quit = False
        End If

        If quit = True Then
            Controles.preparacion_cambio_de_project()
            project.projectRESET()
            datosReporte.reset()
            FuncionesGlobales.resetBarrasSpl()
            Manejador.texturaReemplazada()
            Controles.adaptarse_a_project(project)
            ' The rows New adds back, after a project with fewer items, are placed as on opening.
            For i As Integer = Controles.memoria_de_numero_de_speakers + 1 To project.numeroDeSpeakers
                ubica_control_speaker_por_numero(i)
            Next
            For i As Integer = Controles.memoria_de_numero_de_mics + 1 To project.numeroDeMics
                ubica_control_mic_por_numero(i)
            Next
            For i As Integer = Controles.memoria_de_numero_de_audiencias + 1 To project.numeroDePlanos
                ubica_control_audiencia_por_numero(i)
            Next
            ' The title, saved flag, stored text and path are cleared, so the next Save opens the
            ' dialog instead of overwriting the previous file.
            Text = Config.version
            proyecto_guardado_boolean = False
            proyectoEnTexto.Length = 0
            ruta_proyecto_guardado = ""
            Controles.actualiza_controles()
            Manejador.variacion_en_sistema(False)
            Manejador.resetUndo()       'BORRAR HISTORY DE UNDO
        End If
    End Sub
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        manejadorNewFile()
    End Sub
    ''' <summary>
    ''' A 3D window opens only while the count of registered sound fields is below the maximum;
    ''' otherwise nothing happens. The sound field gets the project, is registered with Manejador
    ''' and loads the texture image when one is loaded. Its destruccion handler runs when the window
    ''' closes.
    ''' </summary>
    Private Sub new_3d()

        If Manejador.numero_de_soundField_opengl < Manejador.numero_MAXIMO_de_soundField_opengl Then
            Config.controles_deshabilitados = True
            Dim plano As New Form
            Dim contenedor_opengl1 As Contenedor_opengl2
            plano.Icon = Icon
            plano.Text = "Direct"
            plano.ShowIcon = False
            plano.Width = 600
            plano.Height = 500
            contenedor_opengl1 = New Contenedor_opengl2
            contenedor_opengl1.soundfield.recibe_projecto(project)
            Manejador.recibe_soundField_opengl(contenedor_opengl1.soundfield)
            If project.textura.texturaIsCargada Then
                contenedor_opengl1.soundfield.cargar_textura_de_file(project.textura.texturePath)
            End If
            contenedor_opengl1.Parent = plano
            contenedor_opengl1.Dock = DockStyle.Fill

            contenedor_opengl1.botonReport.Visible = False

            plano.Visible = True
            AddHandler plano.FormClosed, AddressOf contenedor_opengl1.soundfield.destruccion
            Config.controles_deshabilitados = False
            contenedor_opengl1.barra.PintaBarraSpl()
            ' Setting the owner keeps this window above the main form, and it is minimized and
            ' closed together with the main form.
            plano.Owner = Me
        End If
    End Sub
    ''' <summary>
    ''' Opens a drawing window for the current project; there is no count limit here. TopMost keeps
    ''' it above all other windows, and the canvas's destruccion runs when it closes.
    ''' </summary>
    Private Sub crea_new_DIBUJADOR()
        Config.controles_deshabilitados = True
        Dim plano As New Form
        Dim contenedor_dibujador1 As Contenedor_Dibujador
        plano.Icon = Icon
        plano.Text = "Drawing - Direct"
        contenedor_dibujador1 = New Contenedor_Dibujador
        contenedor_dibujador1.lienzo.recibe_projecto(project)
        contenedor_dibujador1.Parent = plano
        contenedor_dibujador1.Dock = DockStyle.Fill

        plano.Visible = True
        AddHandler plano.FormClosed, AddressOf contenedor_dibujador1.lienzo.destruccion
        plano.TopMost = True
        Config.controles_deshabilitados = False
    End Sub
    Private Sub New3dToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New3dToolStripMenuItem.Click
        new_3d()
    End Sub

    Private Sub NewSplBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        crea_new_barra_spl()
    End Sub

    Private Sub NewPlan2dToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        crea_new_2d_plan()
    End Sub

    Private Sub NewFRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewFRToolStripMenuItem.Click
        crea_new_frequency_response()
    End Sub

    Private Sub NewSide2dToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Uses the same snapshot-and-restore check as confirmQuit, but stops the close through
    ''' e.Cancel instead of a return value.
    ''' </summary>
    Private Sub direct_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim ProyectoTemporal1 As String
        Dim ProyectoTemporal2 As String
        ProyectoTemporal1 = proyectoEnTexto.ToString
        guardaVARIABLE_proyecto_MAIN()
        ProyectoTemporal2 = proyectoEnTexto.ToString
        proyectoEnTexto.Length = 0
        proyectoEnTexto.Append(ProyectoTemporal1)

        If proyecto_guardado_boolean Then
            If ProyectoTemporal1.Equals(ProyectoTemporal2) Then Exit Sub
        End If
        If ProyectoTemporal2.Equals(proyecto_nuevo_after_load) Then Exit Sub

        Dim selection As System.Windows.Forms.DialogResult

        selection = MessageBox.Show("Save Project before close?", "Direct", MessageBoxButtons.YesNoCancel)  'abre una ventana de opciones preguntando como continuar

        'segun la respuesta ejecuta las diferentes posibilidades
        Select Case selection.ToString
            Case "Yes"
                If proyecto_guardado_boolean Then      'verifica que el proyecto haya sido guardado antes, y si lo ha sido entonces guarda la informacion actualizada.
                    guardaVARIABLE_proyecto_MAIN()
                    ' The existing file is deleted and the whole serialized text is written again
                    ' to the stored path.
                    If My.Computer.FileSystem.FileExists(ruta_proyecto_guardado) Then
                        My.Computer.FileSystem.DeleteFile(ruta_proyecto_guardado)
                    End If
                    Dim writer2 As System.IO.StreamWriter
                    writer2 = New StreamWriter(ruta_proyecto_guardado)
                    writer2.Write(proyectoEnTexto)
                    writer2.Close()
                    writer2.Dispose()
                Else                                    'si es la primera vez que se va a guardar el proyecto abre una ventana dialogo de escritura para que se busque el sitio donde guardarlo.
                    GuardaProyectoDirect.Filter = "Save a Direct project |*.jalmeto"       'selecciona extension de archivo
                    GuardaProyectoDirect.Title = "Save a Direct project"    'pone titulo a la ventana
                    GuardaProyectoDirect.FileName = ""
                    GuardaProyectoDirect.RestoreDirectory = True
                    ' A first save that is not confirmed with OK keeps the main window open.
                    If GuardaProyectoDirect.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then e.Cancel = True
                End If

            Case "No"

            Case "Cancel"                                       'si selecciona cancela, entonces se desecha el cierre del programa
                e.Cancel = True
        End Select
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'añade Una mic
        añadeUnMic()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        añadeUnaAudiencia()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        añadeUnSpeaker()
    End Sub
    ''' <summary>
    ''' Switches between metres and feet, and the button text shows the unit now in use. The choice
    ''' is saved to preferences, and controls, views and the preferences dialog are refreshed to
    ''' show values in the new unit.
    ''' </summary>
    Private Sub cambioUnidadDeMedida()
        If Config.unidad_de_medida = Config.METRO Then
            Config.unidad_de_medida = Config.PIE
            ButtonFeetMeters.Text = "feet"
        Else : Config.unidad_de_medida = Config.METRO
            ButtonFeetMeters.Text = "meters"
        End If
        Config.guardarPreferencias()
        Controles.actualiza_controles()


        Manejador.actualizaPorCambioUnidad()

        Dialogo_preferencias.actualizarControles()
    End Sub

    Private Sub ImportDDT3dToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        manejadorDDT3dfile()
    End Sub

    Private Sub ImportSketchupModelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportSketchupModelToolStripMenuItem.Click
        manejadorSketchupFile()
    End Sub

    Private Sub ButtonFeetMeters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFeetMeters.Click
        cambioUnidadDeMedida()
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        manejadorNewFile()
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        manejadorOpenFile()
    End Sub
End Class
