Imports System.Drawing.Drawing2D
Imports OpenTK
Imports OpenTK.Graphics
Imports OpenTK.Graphics.OpenGL


Partial Public Class direct
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the current project's contents from a line-based text file whose layout is purely
    ''' positional: each value sits at a fixed offset and no section header is checked, so every
    ''' read and every skipped line must stay in step. The sections come in a fixed order: global
    ''' text data, speakers, mics, audiences, global crossover, drawing lines, mesh triangles,
    ''' layers, background texture and display settings, and some sections write into the shared
    ''' Config module rather than the project. After the reader is closed, the controls are rebuilt,
    ''' new items get their controls placed, the path is recorded as saved, undo and SPL bars are
    ''' reset and controls are re-enabled.
    ''' </summary>
    Sub abre_archivo_proyecto_Direct_006(ByVal lector As System.IO.StreamReader, ByVal ruta As String)
        ' The flag stays raised for the whole load and is cleared only as the very last step of
        ' the method.
        Config.controles_deshabilitados = True
        project.apagaTexturas()
        Manejador.texturaReemplazada()
        Manejador.apagaAuto()
        Controles.preparacion_cambio_de_project()

        Dim linea, dato As String
        Dim dato_id_x, dato_id_y, dato_id_z, dato_frequencia, dato_length, dato_spot_de_linea, dato_newLine As String
        Dim data_R, data_G, data_B As String
        Dim ultimoSpeaker, ultimoMic, ultimoPlano, i, i2, nDL As Integer
        Dim numeroDeSpeakersArchivo As Integer
        Dim linea_x, linea_y, linea_z, linea_freq, linea_phase, linea_length As Double
        Dim linea_datos As String

        ' The counts from before the load are kept so that the placement loops at the end position
        ' controls only for indices above them. For example, with 3 speakers before and 5 in the
        ' file, only speakers 4 and 5 are placed.
        ultimoSpeaker = project.numeroDeSpeakers
        ultimoMic = project.numeroDeMics
        ultimoPlano = project.numeroDePlanos

        linea = lector.ReadLine

        linea = lector.ReadLine 'linea de Speakers con speakers creados

        dato_id_x = lector.ReadLine
        dato_id_y = lector.ReadLine
        dato_id_z = lector.ReadLine
        dato_frequencia = lector.ReadLine
        dato_length = lector.ReadLine
        dato_spot_de_linea = lector.ReadLine
        dato_newLine = lector.ReadLine
        ' The file stores one value per line, so line breaks inside this text are saved as the
        ' token "newline" and are restored here.
        dato_newLine = dato_newLine.Replace("newline", vbNewLine)
        project.setData(dato_id_x, dato_id_y, dato_id_z, dato_frequencia, dato_length, dato_spot_de_linea, dato_newLine)

        ' These 20 lines are read and discarded, which keeps the position aligned with the next
        ' section.
        For i = 1 To 20
            linea = lector.ReadLine
        Next

        linea = lector.ReadLine 'coord don't count line

        linea = lector.ReadLine 'don't count

        linea = lector.ReadLine 'don't count

        ' The count goes through CDbl before CInt, so a count written with a decimal part is still
        ' accepted and is rounded to an integer.
        numeroDeSpeakersArchivo = CInt(CDbl(lector.ReadLine))

        ' Collections are indexed from 1, and this call runs before the loop writes speaker(1) to
        ' speaker(n).
        project.setNumero_maximo_de_speaker(numeroDeSpeakersArchivo)

        For i = 1 To numeroDeSpeakersArchivo
            linea_datos = lector.ReadLine 'is on
            ' Only the exact strings "True" and "true" count as true. Any other text, including
            ' "TRUE", gives False.
            If linea_datos.Equals("True") Or linea_datos.Equals("true") Then
                project.speaker(i).estado = True
            Else
                project.speaker(i).estado = False
            End If

            linea_datos = lector.ReadLine 'mute
            If linea_datos = "True" Or linea_datos.Equals("true") Then
                project.speaker(i).setMute(True)
            Else
                project.speaker(i).setMute(False)
            End If

            linea_datos = lector.ReadLine 'polarity
            If linea_datos = "True" Or linea_datos.Equals("true") Then
                project.speaker(i).setPolarity(True)
            Else
                project.speaker(i).setPolarity(False)
            End If

            ' Commas become periods because Val reads only a period as a decimal point: "1,5"
            ' gives 1.5, while Val("1,5") alone would give 1.
            project.speaker(i).forma.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i).forma.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i).forma.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i).forma.setRotacion_x(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i).forma.setRotacion_y(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i).forma.setRotacion_z(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i).setGain(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i).setDelay(Val(lector.ReadLine.Replace(",", ".")))

            project.speaker(i).nombre_modelo = lector.ReadLine
            ' The model object is resolved from the name that was just read.
            project.speaker(i).modelo = Models.getModelByName(project.speaker(i).nombre_modelo)

            linea_datos = lector.ReadLine 'use global crossover
            If linea_datos = "True" Or linea_datos.Equals("true") Then
                project.speaker(i).setUseGlobalCrossover(True)
            Else
                project.speaker(i).setUseGlobalCrossover(False)
            End If

            linea_datos = lector.ReadLine 'lp on
            If linea_datos = "True" Or linea_datos.Equals("true") Then
                project.speaker(i).set_crossover_On(True)
            Else
                project.speaker(i).set_crossover_On(False)
            End If

            project.speaker(i).setFreqCrossoverPropio(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i).setTipoCrossoverPropio(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i).setOrdenCrossoverPropio(Val(lector.ReadLine.Replace(",", ".")))

            ' The stored solo value is consumed and ignored, because solo is always reset to off
            ' on load.
            linea_datos = lector.ReadLine

            project.speaker(i).setSolo(False)

            project.speaker(i).setLayer(Val(lector.ReadLine))

            ' Each speaker record is 27 lines: 19 used values followed by 8 reserved lines.
            For i2 = 1 To 8
                linea = lector.ReadLine
            Next
        Next

        linea = lector.ReadLine
        linea = lector.ReadLine
        linea = lector.ReadLine

        ' The loop bound below is read back from project.numeroDeMics after this call, not taken
        ' from the file value directly.
        project.setNumero_maximo_de_mics(Val(lector.ReadLine.Replace(",", ".")))

        For i = 1 To project.numeroDeMics

            linea_datos = lector.ReadLine 'is on
            If linea_datos = "True" Or linea_datos.Equals("true") Then
                project.mic(i).setOn(True)
            Else
                project.mic(i).setOn(False)
            End If

            project.mic(i).image.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
            project.mic(i).image.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
            project.mic(i).image.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))

            data_R = lector.ReadLine
            data_G = lector.ReadLine
            data_B = lector.ReadLine
            ' Either sentinel text in the red line selects the default colour. The green and blue
            ' lines have already been read, so the position stays aligned in both branches.
            If data_R.Equals("12345678910") Or data_R.Equals("future use 1") Then
                project.mic(i).setDefaultColor()
            Else
                project.mic(i).setColorR(Val(data_R))
                project.mic(i).setColorG(Val(data_G))
                project.mic(i).setColorB(Val(data_B))
            End If

            ' Each mic record is 14 lines: on flag, position, colour, then 7 reserved lines.
            For i2 = 1 To 7
                linea = lector.ReadLine
            Next

        Next

        linea = lector.ReadLine
        linea = lector.ReadLine
        linea = lector.ReadLine

        ' The audience count sizes the planes, and the loop bound is read back from
        ' project.numeroDePlanos.
        project.setNumero_maximo_de_audiencias(Val(lector.ReadLine.Replace(",", ".")))

        For i = 1 To project.numeroDePlanos

            linea_datos = lector.ReadLine 'is on
            If linea_datos = "True" Or linea_datos.Equals("true") Then
                project.plano(i).setOn(True)
            Else
                project.plano(i).setOn(False)
            End If

            project.plano(i).setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i).setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i).setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i).setNombre(lector.ReadLine)
            project.plano(i).setL(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i).setAlfa(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i).setAncho1(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i).setAncho2(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i).setRotacion(Val(lector.ReadLine.Replace(",", ".")))
            ' Points are recomputed once the geometry values are set. Audiences that are switched
            ' on get a second pass after the whole file has been read.
            project.plano(i).actualizar_puntos()

            data_R = lector.ReadLine
            data_G = lector.ReadLine
            data_B = lector.ReadLine
            ' Only "future use 1" selects the default here, unlike the mic check, which also
            ' accepts a second sentinel.
            If data_R.Equals("future use 1") Then
                project.plano(i).setColor(Colores.audienciasColorPorDefecto)
            Else
                project.plano(i).setColorR(Val(data_R))
                project.plano(i).setColorG(Val(data_G))
                project.plano(i).setColorB(Val(data_B))
            End If

            ' The stored solo value is discarded here too, so audiences always load with solo off.
            linea_datos = lector.ReadLine
            project.plano(i).setSolo(False)
            project.plano(i).setLayer(Val(lector.ReadLine))

            linea_datos = lector.ReadLine 'transparente
            If linea_datos = "True" Or linea_datos.Equals("true") Then
                project.plano(i).isTransparente = True
            Else
                project.plano(i).isTransparente = False
            End If

            ' Each audience record is 20 lines: 16 used values followed by 4 reserved lines.
            For i2 = 1 To 4
                linea = lector.ReadLine
            Next

        Next

        linea = lector.ReadLine
        linea = lector.ReadLine
        ' The global crossover is stored as cutoff frequency, type and order, each on its own
        ' line.
        With project.getCrossover

            .setFreq_de_corte(Val(lector.ReadLine.Replace(",", ".")))
            .setType(Val(lector.ReadLine.Replace(",", ".")))
            .setOrden(Val(lector.ReadLine.Replace(",", ".")))

        End With

        linea = lector.ReadLine   'don`t count
        linea = lector.ReadLine   'don`t count

        ' The line count is zeroed before añade_linea is called and set to the file's count
        ' afterwards.
        project.dibujo.setNumeroDeLineas(0)

        ' After the count come five placement values: the X, Y and Z position, the scale and the Z
        ' rotation.
        nDL = Val(lector.ReadLine.Replace(",", "."))
        project.dibujo.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setScale(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setRotationZ(Val(lector.ReadLine.Replace(",", ".")))

        ' Each drawing line takes 7 file lines: position, frequency, phase, length and a text
        ' field.
        For i = 1 To nDL
            linea_x = Val(lector.ReadLine.Replace(",", "."))
            linea_y = Val(lector.ReadLine.Replace(",", "."))
            linea_z = Val(lector.ReadLine.Replace(",", "."))
            linea_freq = Val(lector.ReadLine.Replace(",", "."))
            linea_phase = Val(lector.ReadLine.Replace(",", "."))
            linea_length = Val(lector.ReadLine.Replace(",", "."))
            dato_spot_de_linea = lector.ReadLine
            project.dibujo.añade_linea(linea_x, linea_y, linea_z, linea_freq, linea_phase, linea_length, dato_spot_de_linea)
        Next
        project.dibujo.setNumeroDeLineas(nDL)
        project.dibujo.actualizarPuntos()
        ' The drawing is switched on only when it has lines. With zero lines, its on state is left
        ' as it was.
        If project.dibujo.numero_de_lineas > 0 Then
            project.dibujo.setOn(True)
        End If

        ' The mesh is reset before it is refilled. Each triangle record is 13 lines: three points
        ' of x, y and z, a layer, and r, g, b.
        With project.dibujo.mesh
            .resetMesh()
            linea = lector.ReadLine 'don`t count
            linea = lector.ReadLine 'don`t count
            .numeroDeTriangulos = CInt(Val(lector.ReadLine.Replace(",", ".")))

            If .numeroDeTriangulos > 0 Then
                .setOn(True)
            End If

            For i = 1 To .numeroDeTriangulos
                .tr(i) = New Triangulos
                .tr(i).p(1).x = Val(lector.ReadLine.Replace(",", "."))
                .tr(i).p(1).y = Val(lector.ReadLine.Replace(",", "."))
                .tr(i).p(1).z = Val(lector.ReadLine.Replace(",", "."))
                .tr(i).p(2).x = Val(lector.ReadLine.Replace(",", "."))
                .tr(i).p(2).y = Val(lector.ReadLine.Replace(",", "."))
                .tr(i).p(2).z = Val(lector.ReadLine.Replace(",", "."))
                .tr(i).p(3).x = Val(lector.ReadLine.Replace(",", "."))
                .tr(i).p(3).y = Val(lector.ReadLine.Replace(",", "."))
                .tr(i).p(3).z = Val(lector.ReadLine.Replace(",", "."))
                ' The layer is stored as raw text, without numeric conversion.
                .tr(i).layer = lector.ReadLine
                .tr(i).r = Val(lector.ReadLine.Replace(",", "."))
                .tr(i).g = Val(lector.ReadLine.Replace(",", "."))
                .tr(i).b = Val(lector.ReadLine.Replace(",", "."))
            Next
        End With

        linea = lector.ReadLine
        linea = lector.ReadLine

        ' Each layer record is 25 lines: name, on flag, red, green, blue, then 20 reserved lines.
        project.numeroDeLayers = Val(lector.ReadLine)

        For i = 1 To project.numeroDeLayers
            project.layer(i).setNombre(lector.ReadLine)

            dato = lector.ReadLine
            If dato = "True" Or dato.Equals("true") Then
                project.layer(i).setOn(True)
            Else
                project.layer(i).setOn(False)
            End If

            project.layer(i).setColorR(Val(lector.ReadLine))
            project.layer(i).setColorG(Val(lector.ReadLine))
            project.layer(i).setColorB(Val(lector.ReadLine))

            For i2 = 1 To 20
                linea = lector.ReadLine
            Next

        Next

        linea = lector.ReadLine  'don`t count
        linea = lector.ReadLine  'don't count

        dato = lector.ReadLine


        If dato = "True" Or dato.Equals("true") Then
            project.textura.texturaIsCargada = True
        Else
            project.textura.texturaIsCargada = False
        End If

        If project.textura.texturaIsCargada Then

            project.textura.textureFileName = lector.ReadLine()
            ' The texture path is the project file's folder, obtained by trimming the file name
            ' off the end of ruta, plus the stored image name. For example, "folder\proj.txt" with
            ' "img.png" gives "folder\img.png".
            project.textura.texturePath = ruta.Substring(0, ruta.Length - System.IO.Path.GetFileName(ruta).Length) & project.textura.textureFileName

            If System.IO.File.Exists(project.textura.texturePath) Then

                ' The bitmap is opened only to read its size and is disposed immediately
                ' afterwards.
                Dim texturaHelper As Bitmap = New Bitmap(project.textura.texturePath)

                project.textura.anchoBitmap = texturaHelper.Width
                project.textura.largoBitmap = texturaHelper.Height
                texturaHelper.Dispose()

                ' The texture block is 6 lines in all: the name and these 5 placement values. The
                ' other branches skip 5 or 6 lines so the next section stays aligned.
                project.textura.ubicacion.x = Val(lector.ReadLine)
                project.textura.ubicacion.y = Val(lector.ReadLine)
                project.textura.ubicacion.z = Val(lector.ReadLine)
                project.textura.rotacion = Val(lector.ReadLine)
                project.textura.ancho = Val(lector.ReadLine)

                project.textura.actualizarPuntos()
            Else

                MsgBox("Texture file lost. The image file must be located within the same folder as the project file. If the project and texture file are in a zip file, first unzip the complete file to a folder. Don`t save changes.")
                project.textura.texturaIsCargada = False

                ' The name has already been read, so only the 5 placement lines remain to skip
                ' when the image is missing.
                For i = 1 To 5
                    linea = lector.ReadLine
                Next

            End If
        Else

            For i = 1 To 6
                linea = lector.ReadLine
            Next
        End If

        linea = lector.ReadLine  'don`t count
        linea = lector.ReadLine 'don't count

        ' These display settings are written to the shared Config rather than to the project, so
        ' they affect the whole application.
        Config.transparencyRatio_forAudiences = Val(lector.ReadLine)
        Config.minimoSplParaColores = Val(lector.ReadLine)
        Config.rangoDinamicoParaListaDeColoresSPL = Val(lector.ReadLine)
        Config.minimoSplParaBarras = Val(lector.ReadLine)
        Config.maximoSplParaBarras = Val(lector.ReadLine)

        linea = lector.ReadLine

        If linea = "True" Or linea.Equals("true") Then
            Config.laserEnabled = True
        Else
            Config.laserEnabled = False
        End If

        Config.Ancho_de_cuadrilatero = Val(lector.ReadLine)
        Config.Ancho_de_cuadrilatero_HD = Val(lector.ReadLine)
        Config.reduccionRelativa = Val(lector.ReadLine)

        ' This runs after every section, including the Config values, has been read, and only for
        ' audiences that are switched on.
        For nAudiencia = 1 To acceso.project.numeroDePlanos
            If acceso.project.plano(nAudiencia).isOn Then
                acceso.project.plano(nAudiencia).actualizar_puntos()
            End If
        Next

        ' The reader passed in by the caller is closed here, so the caller must not read from it
        ' afterwards.
        lector.Close()

        ' The controls are adapted to the loaded project first and then refreshed, before any new
        ' per-item controls are placed.
        Controles.adaptarse_a_project(project)

        Controles.actualiza_controles()

        ' Only indices above the pre-load count get a placed control. When the file has fewer
        ' items than before, nothing is placed.
        If project.numeroDeSpeakers > ultimoSpeaker Then
            For i = ultimoSpeaker + 1 To project.numeroDeSpeakers
                ubica_control_speaker_por_numero(i)
            Next
        End If

        If project.numeroDeMics > ultimoMic Then
            For i = ultimoMic + 1 To project.numeroDeMics
                ubica_control_mic_por_numero(i)
            Next
        End If

        If project.numeroDePlanos > ultimoPlano Then
            For i = ultimoPlano + 1 To project.numeroDePlanos
                ubica_control_audiencia_por_numero(i)
            Next
        End If

        guardaVARIABLE_proyecto_MAIN()

        ' Storing the path and setting the flag marks the project as matching the file just read.
        ruta_proyecto_guardado = ruta

        proyecto_guardado_boolean = True

        Me.Text = Config.version & " - " & ruta

        FuncionesGlobales.resetBarrasSpl()

        Manejador.variacion_en_sistema(False)

        ' Undo history is cleared after the load, so it cannot step back into the state from
        ' before the load.
        Manejador.resetUndo()

        Manejador.variacion_en_BARRA_spl()

        ' Controls are enabled again only after the load has finished and all resets are done.
        Config.controles_deshabilitados = False

    End Sub


End Class
