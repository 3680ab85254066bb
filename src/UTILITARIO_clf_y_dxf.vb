' Exports the current project's geometry as text files, reads a CLF2 binary loudspeaker file into
' the first speaker model, and runs a few one-off tools on speaker model 1 and on model listings.
' The exporters walk the project's speakers, planes and wireframe drawing in that order, and write
' each line segment as two XYZ points. Button38 and Button41 both rebuild a patron array indexed
' (1..31, 0..36 or 0..72, 0..72) and finish by overwriting Models.speakerModel(1). Each handler
' opens and closes its own file or stream, so the buttons can be used in any order.
Imports Direct.Colores_de_spl
Imports Direct.acceso
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Partial Public Class UTILITARIO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the text format read back as JALMETO_SKETCHUP_101: two tag lines, a segment count,
    ''' then one seven-line record per segment (x1, y1, z1, x2, y2, z2, group name), and finally an
    ''' empty FACES block.
    ''' </summary>
    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        Dim proyecto As Projecto = project
        Dim savefile As New SaveFileDialog
        savefile.AddExtension = True

        savefile.DefaultExt = "danleyskp"
        If savefile.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        Dim sw As New System.IO.StreamWriter(savefile.OpenFile)
        ' The count is worked out before any record is written, so it has to use the same isOn
        ' filters as the writing loops below. For example, two lit speakers of 12 lines each, one
        ' lit plane and 10 wireframe lines give 24 + 4 + 10 = 38.
        Dim numero_de_lineas As Integer = 0
        For contador = 1 To proyecto.numeroDeSpeakers
            If proyecto.speaker(contador).isOn() Then
                numero_de_lineas = numero_de_lineas + proyecto.speaker(contador).forma.dibujo.numeroDeLineas
            End If
        Next
        For contador = 1 To proyecto.numeroDePlanos
            If proyecto.plano(contador).isOn() Then
                ' Each lit plane is written below as exactly four edges, so it adds 4 to the
                ' count.
                numero_de_lineas = numero_de_lineas + 4
            End If

        Next
        numero_de_lineas = numero_de_lineas + proyecto.dibujo.numero_de_lineas
        sw.WriteLine("JALMETO_SKETCHUP_101")
        sw.WriteLine("LINEAS")
        sw.WriteLine(numero_de_lineas)
        Dim speaker_object As MeshDeSpeaker
        For contador As Integer = 1 To proyecto.numeroDeSpeakers

            If proyecto.speaker(contador).isOn Then

                ' The mesh's lines are written as they are, with no transform here, so they must
                ' already be in project coordinates.
                speaker_object = proyecto.speaker(contador).forma.dibujo
                For counter = 1 To speaker_object.numeroDeLineas
                    sw.WriteLine(speaker_object.linea(counter).vertice1.x)
                    sw.WriteLine(speaker_object.linea(counter).vertice1.y)
                    sw.WriteLine(speaker_object.linea(counter).vertice1.z)

                    sw.WriteLine(speaker_object.linea(counter).vertice2.x)
                    sw.WriteLine(speaker_object.linea(counter).vertice2.y)
                    sw.WriteLine(speaker_object.linea(counter).vertice2.z)

                    sw.WriteLine("Speakers")
                Next
            End If
        Next
        Dim punto11 As New punto3d
        Dim punto12 As New punto3d
        Dim punto13 As New punto3d
        Dim punto14 As New punto3d

        For plano_contador = 1 To proyecto.numeroDePlanos
            If proyecto.plano(plano_contador).isOn() Then
                ' The edges go round the corners in the order p(5), p(3), p(4), p(6) and back to
                ' p(5), closing the outline. Changing this order changes how the quad is drawn,
                ' not the number of records.
                punto11 = proyecto.plano(plano_contador).p(5)
                punto12 = proyecto.plano(plano_contador).p(3)
                punto13 = proyecto.plano(plano_contador).p(4)
                punto14 = proyecto.plano(plano_contador).p(6)
                Dim punto1 As punto3d = punto11
                Dim punto2 As punto3d = punto12
                sw.WriteLine(punto1.x)
                sw.WriteLine(punto1.y)
                sw.WriteLine(punto1.z)
                sw.WriteLine(punto2.x)
                sw.WriteLine(punto2.y)
                sw.WriteLine(punto2.z)

                sw.WriteLine("Audiences")

                punto1 = punto12
                punto2 = punto13
                sw.WriteLine(punto1.x)
                sw.WriteLine(punto1.y)
                sw.WriteLine(punto1.z)
                sw.WriteLine(punto2.x)
                sw.WriteLine(punto2.y)
                sw.WriteLine(punto2.z)

                sw.WriteLine("Audiences")

                punto1 = punto13
                punto2 = punto14
                sw.WriteLine(punto1.x)
                sw.WriteLine(punto1.y)
                sw.WriteLine(punto1.z)
                sw.WriteLine(punto2.x)
                sw.WriteLine(punto2.y)
                sw.WriteLine(punto2.z)

                sw.WriteLine("Audiences")

                punto1 = punto14
                punto2 = punto11
                sw.WriteLine(punto1.x)
                sw.WriteLine(punto1.y)
                sw.WriteLine(punto1.z)
                sw.WriteLine(punto2.x)
                sw.WriteLine(punto2.y)
                sw.WriteLine(punto2.z)

                sw.WriteLine("Audiences")
            End If
        Next
        For lines_counter = 1 To proyecto.dibujo.numero_de_lineas
            punto11 = proyecto.dibujo.linea(lines_counter).p1
            punto12 = proyecto.dibujo.linea(lines_counter).p2
            sw.WriteLine(punto11.x)
            sw.WriteLine(punto11.y)
            sw.WriteLine(punto11.z)
            sw.WriteLine(punto12.x)
            sw.WriteLine(punto12.y)
            sw.WriteLine(punto12.z)
            sw.WriteLine("Wireframe")
        Next

        ' The file always ends with a face count of zero, so a reader of this format finds only
        ' line records.
        sw.WriteLine("FACES")
        sw.WriteLine("0")
        sw.Close()
    End Sub
    ''' <summary>
    ''' Writes the wireframe drawing as DXF LINE entities. The inicioDxf text is written verbatim
    ''' before them, and the closing ENDSEC/EOF pairs with whatever section that text opens.
    ''' </summary>
    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        Dim proyecto As Projecto = project
        Dim savefile As New SaveFileDialog
        savefile.AddExtension = True
        savefile.DefaultExt = "dxf"
        If savefile.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim sw As New System.IO.StreamWriter(savefile.OpenFile)
        sw.WriteLine(inicioDxf.Text)

        For lin_contador = 1 To proyecto.dibujo.numero_de_lineas
            Dim punto1 As punto3d = proyecto.dibujo.linea(lin_contador).p1
            Dim punto2 As punto3d = proyecto.dibujo.linea(lin_contador).p2
            ' DXF group codes: 0 starts the LINE entity, 8 puts it on layer "1", 62 sets colour
            ' number 1, 10/20/30 give the start point and 11/21/31 the end point.
            sw.WriteLine("0")
            sw.WriteLine("LINE")
            sw.WriteLine("8")
            sw.WriteLine("1")
            sw.WriteLine("62")
            sw.WriteLine("1")
            sw.WriteLine("10")
            sw.WriteLine(punto1.x)
            sw.WriteLine("20")
            sw.WriteLine(punto1.y)
            sw.WriteLine("30")
            sw.WriteLine(punto1.z)
            sw.WriteLine("11")
            sw.WriteLine(punto2.x)
            sw.WriteLine("21")
            sw.WriteLine(punto2.y)
            sw.WriteLine("31")
            sw.WriteLine(punto2.z)
        Next

        sw.WriteLine("0")
        sw.WriteLine("ENDSEC")
        sw.WriteLine("0")
        sw.WriteLine("EOF")
        sw.Close()
    End Sub
    ''' <summary>
    ''' Same format as Button32, but only the first N wireframe lines are exported, with N taken
    ''' from TextBox1.
    ''' </summary>
    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        Dim proyecto As Projecto = project
        Dim savefile As New SaveFileDialog
        savefile.AddExtension = True

        savefile.DefaultExt = "danleyskp"
        savefile.ShowDialog()

        Dim sw As New System.IO.StreamWriter(savefile.OpenFile)
        ' The total built here is not what goes into the file. The segment count written is the
        ' TextBox1 value, which is also how many records are written, so the two always agree.
        Dim numero_de_lineas As Integer = 0
        For contador = 1 To proyecto.numeroDeSpeakers
            If proyecto.speaker(contador).isOn() Then
                numero_de_lineas = numero_de_lineas + proyecto.speaker(contador).forma.dibujo.numeroDeLineas
            End If
        Next
        For contador = 1 To proyecto.numeroDePlanos
            If proyecto.plano(contador).isOn() Then
                numero_de_lineas = numero_de_lineas + 4
            End If

        Next
        numero_de_lineas = numero_de_lineas + proyecto.dibujo.numero_de_lineas
        sw.WriteLine("JALMETO_SKETCHUP_101")
        sw.WriteLine("LINEAS")
        ' Val returns 0 for non-numeric text, which gives a file with a count of 0 and no
        ' segments.
        Dim lineas As Integer = CInt(Val(TextBox1.Text))
        sw.WriteLine(lineas)

        For lines_counter = 1 To lineas
            Dim punto1 As punto3d = proyecto.dibujo.linea(lines_counter).p1
            Dim punto2 As punto3d = proyecto.dibujo.linea(lines_counter).p2
            sw.WriteLine(punto1.x)
            sw.WriteLine(punto1.y)
            sw.WriteLine(punto1.z)
            sw.WriteLine(punto2.x)
            sw.WriteLine(punto2.y)
            sw.WriteLine(punto2.z)
            sw.WriteLine("Wireframe")
        Next

        sw.WriteLine("FACES")
        sw.WriteLine("0")
        sw.Close()

    End Sub
    ''' <summary>
    ''' Fills TextBox1 with setSensibilidad/setImpedancia calls for each model, with the argument
    ''' left open so values can be typed in and the text pasted into code.
    ''' </summary>
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        Dim texto As String
        ' The loop stops at numero_de_modelos_speaker minus NUMERO_DE_SPEAKERS_OCULTOS, so models
        ' with higher indices are left out.
        For i As Integer = 1 To Models.numero_de_modelos_speaker - Models.NUMERO_DE_SPEAKERS_OCULTOS
            ' texto starts as Nothing, which VB treats as an empty string when concatenating.
            texto = texto & "Models.getModelByName(" & Chr(34) & Models.speakerModel(i).getName() & Chr(34) & ").setSensibilidad(" & vbNewLine
            texto = texto & "Models.getModelByName(" & Chr(34) & Models.speakerModel(i).getName() & Chr(34) & ").setImpedancia(" & vbNewLine

            texto = texto & vbNewLine
        Next
        TextBox1.Text = texto
    End Sub
    ''' <summary>
    ''' Same listing as Button35, but with an open setPrecio call for each model.
    ''' </summary>
    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click

        Dim texto As String
        For i As Integer = 1 To Models.numero_de_modelos_speaker - Models.NUMERO_DE_SPEAKERS_OCULTOS
            texto = texto & "Models.getModelByName(" & Chr(34) & Models.speakerModel(i).getName() & Chr(34) & ").setPrecio(" & vbNewLine
        Next
        TextBox1.Text = texto
    End Sub
    ''' <summary>
    ''' Like Button36, but each setPrecio call is completed with the model's current price, giving a
    ''' statement ready to paste.
    ''' </summary>
    Private Sub Button37_Click(sender As Object, e As EventArgs) Handles Button37.Click

        Dim texto As String
        For i As Integer = 1 To Models.numero_de_modelos_speaker - Models.NUMERO_DE_SPEAKERS_OCULTOS
            texto = texto & "Models.getModelByName(" & Chr(34) & Models.speakerModel(i).getName() & Chr(34) & ").setPrecio(" & Models.speakerModel(i).getPrecio() & ");" & vbNewLine
        Next
        TextBox1.Text = texto
    End Sub

    ''' <summary>
    ''' Rebuilds speaker model 1's pattern from a few measured slices. Along the third index it
    ''' interpolates between slices 0, 18 and 36, along the second index between 0 and 18, then
    ''' mirrors both. Each step reads what the step before it wrote, so the order matters.
    ''' </summary>
    Private Sub Button38_Click(sender As Object, e As EventArgs) Handles Button38.Click
        Dim modelo2 As New Model("a")
        For i = 1 To 31
            For ii = 0 To 36
                For j = 0 To 72
                    modelo2.patron(i, ii, j) = Models.speakerModel(1).patron(i, ii, j)
                Next

            Next
        Next
        ' Third index 1..17 is filled by linear interpolation between slices 0 and 18. For
        ' example, j = 6 gives (p0*12 + p18*6)/18, which is two thirds of p0 plus one third of
        ' p18.
        For j = 1 To 17
            For i = 1 To 31
                For jj = 0 To 36
                    modelo2.patron(i, jj, j) = (Models.speakerModel(1).patron(i, jj, 0) * (18 - j) + Models.speakerModel(1).patron(i, jj, 18) * j) / 18
                Next
            Next
        Next
        ' The same interpolation for third index 19..35, between slices 18 and 36. Here j = 1
        ' writes index 19 as (17*p18 + p36)/18.
        For j = 1 To 17
            For i = 1 To 31
                For jj = 0 To 36
                    modelo2.patron(i, jj, j + 18) = (Models.speakerModel(1).patron(i, jj, 18) * (18 - j) + Models.speakerModel(1).patron(i, jj, 36) * j) / 18
                Next
            Next
        Next
        ' Second index 1..17 is blended between rows 0 and 18, which the third-index steps above
        ' have already filled, and the earlier values are overwritten. For example, j = 9 gives
        ' the plain average of rows 0 and 18.
        For i = 1 To 31

            For j = 1 To 17
                For ii = 0 To 72
                    modelo2.patron(i, j, ii) = (modelo2.patron(i, 18, ii) * j + modelo2.patron(i, 0, ii) * (18 - j)) / 18
                Next

            Next
        Next

        ' Mirrors the second index about 18: index 18 + k takes the value of 18 - k, so for k = 5,
        ' index 23 copies index 13, and index 36 copies row 0.
        For i = 1 To 31
            For k = 0 To 18
                For ii = 0 To 72
                    modelo2.patron(i, k + 18, ii) = (modelo2.patron(i, 18 - k, ii))
                Next
            Next
        Next

        ' Mirrors the third index about 36: index 72 - ii copies ii, so 37..72 repeat 35..0 and
        ' the whole 0..72 range is symmetric.
        For i = 1 To 31
            For k = 0 To 36
                For ii = 0 To 36
                    modelo2.patron(i, k, 72 - ii) = modelo2.patron(i, k, ii)
                Next
            Next
        Next

        ' The result replaces speaker model 1's pattern and is also copied into modelo.
        For i = 1 To 31
            For ii = 0 To 36
                For j = 0 To 72
                    Models.speakerModel(1).patron(i, ii, j) = modelo2.patron(i, ii, j)
                Next

            Next
        Next
        For i = 1 To 31
            For ii = 0 To 36
                For j = 0 To 72
                    modelo.patron(i, ii, j) = modelo2.patron(i, ii, j)
                Next

            Next
        Next

    End Sub

    Private Sub TextBox56_TextChanged(sender As Object, e As EventArgs) Handles TextBox56.TextChanged

    End Sub

    ''' <summary>
    ''' Writes 1001 JavaScript-style lines, colornps[i] = "rgb(r,g,b)";, from the color_spl2
    ''' palette, so color_spl2 must have indices 0..1000.
    ''' </summary>
    Private Sub Button39_Click(sender As Object, e As EventArgs) Handles Button39.Click
        Dim texto As String
        For i = 0 To 1000
            texto = texto & "colornps[" & i & "] = " & Chr(34) & "rgb(" & color_spl2(i).R & "," & color_spl2(i).G & "," & color_spl2(i).B & ")" & Chr(34) & ";" & vbNewLine
        Next
        TextBox56.Text = texto
    End Sub

    ''' <summary>
    ''' Shows the maximum SPL reported by the model of project speaker 1.
    ''' </summary>
    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        TextBox1.Text = "" & project.speaker(1).modelo.getMaxSpl()
    End Sub

    ''' <summary>
    ''' Loads a CLF2 file in two passes over separately opened streams. The first reads the text
    ''' header fields, and the second jumps to fixed offsets for the frequency indices, the per-band
    ''' values and the balloon data. The data is then remapped into the second and third index
    ''' layout used by patron and copied into speaker model 1.
    ''' </summary>
    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        Dim open_file As New OpenFileDialog
        open_file.Filter = "CLF2 File (*.cf2)|*.cf2"
        open_file.FilterIndex = 2
        open_file.Title = "Open CLF2 File"
        open_file.RestoreDirectory = True
        open_file.FileName = ""
        If open_file.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim modelo As New Model("a")
        ' With ASCII encoding each character is one byte, so ReadChars(256) moves forward exactly
        ' 256 bytes and the offsets below match the byte layout. The strings keep any padding
        ' characters, because nothing trims them.
        Dim binaryReader As New System.IO.BinaryReader(open_file.OpenFile(), System.Text.Encoding.ASCII)


        binaryReader.ReadBytes(52) 'reading CLF2 header

        modelo.clf_header.datos_medicion = New String(binaryReader.ReadChars(256))

        ' Several values are read only to move the reader forward and are then overwritten. Of the
        ' integers read here, only hdrLspType is kept in the model.
        Dim headerOrder As UInteger = binaryReader.ReadUInt32()
        modelo.clf_header.modelo = New String(binaryReader.ReadChars(256))
        modelo.clf_header.hdrManufacturer = New String(binaryReader.ReadChars(256))
        modelo.clf_header.hdrDescription = New String(binaryReader.ReadChars(256))
        headerOrder = binaryReader.ReadUInt32()
        modelo.clf_header.hdrColors = New String(binaryReader.ReadChars(256))
        modelo.clf_header.hdrMounting = New String(binaryReader.ReadChars(256))

        binaryReader.ReadBytes(4)
        modelo.clf_header.hdrWebSite = New String(binaryReader.ReadChars(256))
        modelo.clf_header.hdrMeasContact = New String(binaryReader.ReadChars(256))
        modelo.clf_header.hdrMeasEmail = New String(binaryReader.ReadChars(256))

        modelo.clf_header.hdrMeasDate = New String(binaryReader.ReadChars(16))
        modelo.clf_header.hdrTextFileDate = New String(binaryReader.ReadChars(16))

        modelo.clf_header.hdrBinFileDate = New String(binaryReader.ReadChars(16))
        modelo.clf_header.hdrMeasNote = New String(binaryReader.ReadChars(256))
        modelo.clf_header.hdrMeasEnv = New String(binaryReader.ReadChars(256))
        binaryReader.ReadBytes(4)
        headerOrder = binaryReader.ReadUInt32()
        modelo.clf_header.hdrLspType = CInt(headerOrder)
        modelo.clf_header.hdrTypeInfo = New String(binaryReader.ReadChars(256))
        modelo.clf_header.hdrSensitivityInfo = New String(binaryReader.ReadChars(256))
        modelo.clf_header.hdrImpedanceInfo = New String(binaryReader.ReadChars(256))
        headerOrder = binaryReader.ReadUInt32()
        Dim hdrAxialMaxIn As Integer = CInt(headerOrder)

        Dim hdrAxialMaxInSensitivity As Single = binaryReader.ReadSingle

        headerOrder = binaryReader.ReadUInt32()
        Dim hdrAxialMaxZ As Integer = CInt(headerOrder)
        modelo.clf_header.hdrTotMaxInInfo = New String(binaryReader.ReadChars(256))

        For k2 As Integer = 1 To 30
            binaryReader.ReadBytes(4)
        Next
        binaryReader.ReadBytes(4)
        For k2 As Integer = 1 To 30
            binaryReader.ReadBytes(4)
        Next

        Dim hdrTotMaxIn As String = New String(binaryReader.ReadChars(256))
        binaryReader.ReadUInt32()
        binaryReader.ReadUInt32()
        binaryReader.ReadUInt32()
        binaryReader.ReadUInt32()

        For i3 As Integer = 1 To 3
            binaryReader.ReadBytes(4)
        Next
        For i3 As Integer = 1 To 3
            binaryReader.ReadBytes(4)
        Next
        binaryReader.Close()
        'Termina de ler el header del archivo CF2

        Dim rd As New System.IO.BinaryReader(open_file.OpenFile())
        Dim indice_frecuencia_minima As Integer
        Dim indice_frecuencia_maxima As Integer
        rd.ReadBytes(52)   ' leyendo el clf header
        rd.ReadBytes(4572)
        indice_frecuencia_minima = CInt(rd.ReadUInt32)
        indice_frecuencia_maxima = CInt(rd.ReadUInt32)
        ' Eight blocks of 30 singles are read in sequence. Only reduolon is used later; the others
        ' are read so that the pattern data starts at the right position.
        Dim frequencything(29) As Single

        For i As Integer = 0 To 29
            frequencything(i) = rd.ReadSingle()
        Next

        Dim reduolon(29) As Single

        For i As Integer = 0 To 29

            reduolon(i) = rd.ReadSingle()
        Next

        Dim temple30(100) As Single
        For i As Integer = 0 To 29

            temple30(i) = rd.ReadSingle()
        Next

        Dim tcd(100) As Single
        For i As Integer = 0 To 29

            tcd(i) = rd.ReadSingle()
        Next

        Dim bas(100) As Single
        For i As Integer = 0 To 29

            bas(i) = rd.ReadSingle()
        Next

        Dim trebles(100) As Single
        For i As Integer = 0 To 29

            trebles(i) = rd.ReadSingle()
        Next

        Dim spoedenmaopp(100) As Single
        For i As Integer = 0 To 29

            spoedenmaopp(i) = rd.ReadSingle()
        Next

        Dim ultimos(100) As Single
        For i As Integer = 0 To 29

            ultimos(i) = rd.ReadSingle()
        Next

        Dim horizontaalMax As Integer = 30
        Dim verticaalMax As Integer = 72
        Dim planeMax As Integer = 37

        ' This skips a 30 x 72 block of singles that comes before the pattern values.
        For j As Integer = 1 To horizontaalMax * verticaalMax
            rd.ReadSingle()
        Next

        Dim farrarramente(horizontaalMax * verticaalMax * planeMax) As Single

        Dim model6 As New Model("b")
        ' The pattern is stored with the third index innermost: 30 bands x 72 values of the second
        ' index x 37 values of the third, giving 79,920 singles. Band k of the file goes into
        ' first index k + 1 for now.
        For horizontaal As Integer = 1 To 30
            For vertikaal As Integer = 0 To 71
                For plane6 As Integer = 0 To 36
                    modelo.patron(horizontaal, vertikaal, plane6) = rd.ReadSingle
                Next
            Next
        Next
        rd.Close()

        ' Copies second index 0 into 72, so the 0..72 range closes on itself before the remapping
        ' reads it.
        For horizontaal As Integer = 1 To 30
            For vertikaal As Integer = 72 To 72
                For plane6 As Integer = 0 To 36

                    modelo.patron(horizontaal, vertikaal, plane6) = modelo.patron(horizontaal, 0, plane6)

                Next
            Next
        Next
        'WORKING WITH THE MIRRORS OF THE SPEAKER

        '--------------------------------------------------------------------------------
        For horizontaal As Integer = 1 To 30
            ' model6 keeps an untouched copy, because modelo is cleared and rewritten from it
            ' below.
            For vertikaal As Integer = 0 To 72
                For plane6 As Integer = 0 To 36
                    model6.patron(horizontaal, vertikaal, plane6) = modelo.patron(horizontaal, vertikaal, plane6)
                Next
            Next
        Next

        ' Every cell, including third index 37..72 that the file never fills, starts at -60.0 so
        ' that no cell is left unset.
        For horizontaal As Integer = 1 To 30
            For vertikaal As Integer = 0 To 72
                For plane7 As Integer = 0 To 72
                    modelo.patron(horizontaal, vertikaal, plane7) = -60.0
                Next
            Next
        Next

        ' Rows 0..18 take model6 rows 18 down to 0 for third index 0..36, and rows 54 down to 36
        ' placed at third index 72 down to 36. For example, v = 0, p = 0 sets (h,0,0) from model6
        ' (h,18,0) and (h,0,72) from model6 (h,54,0).
        For horizontaal As Integer = 1 To 30

            For vertikaal As Integer = 0 To 18

                For plane6 As Integer = 0 To 36
                    modelo.patron(horizontaal, 0 + vertikaal, plane6) = model6.patron(horizontaal, 18 - vertikaal, plane6)
                    modelo.patron(horizontaal, 0 + vertikaal, 72 - plane6) = model6.patron(horizontaal, 54 - vertikaal, plane6)
                Next
            Next
        Next

        ' Rows 18..36 are filled from model6 rows 36..18 and 72..54, with the third index reversed
        ' around 36. For example, v = 2, p = 10 sets (h,20,46) from model6 (h,34,26).
        For horizontaal As Integer = 1 To 30
            For vertikaal As Integer = 0 To 18
                For plane6 As Integer = 0 To 36
                    modelo.patron(horizontaal, 18 + vertikaal, plane6 + 36) = model6.patron(horizontaal, 36 - vertikaal, 36 - plane6)
                    modelo.patron(horizontaal, 18 + vertikaal, 36 - plane6) = model6.patron(horizontaal, 72 - vertikaal, 36 - plane6)
                Next
            Next
        Next

        ' Moves every band up one slot, from 31 down to 2. Going downward reads each source before
        ' it is overwritten. File band k ends at index k + 2, and index 1 keeps its old value.
        For horizontaal As Integer = 31 To 2 Step -1
            For vertikaal As Integer = 0 To 72
                For plane As Integer = 0 To 72
                    modelo.patron(horizontaal, vertikaal, plane) = modelo.patron(horizontaal - 1, vertikaal, plane)
                Next
            Next
        Next

        ' The frequency indices read from the file get the same offset of 2, so they keep pointing
        ' at the moved bands.
        modelo.clf_header.indice_de_frecuencia_minima = indice_frecuencia_minima + 2
        modelo.clf_header.indice_de_frecuencia_maxima = indice_frecuencia_maxima + 2
        ' i = 2 takes reduolon(0) and i = 31 takes reduolon(29), which matches the band shift
        ' above.
        For i As Integer = 2 To 31

            modelo.reduccion_frecuencia(i) = reduolon(i - 2)

        Next

        ' Normalises reduccion_frecuencia so that its largest value becomes 0. For example, -3, 2
        ' and 5 become -8, -3 and 0. Index 1 is not set from the file but still takes part in
        ' finding the maximum.
        Dim max As Single = -1000
        For i As Integer = 1 To 31
            If modelo.reduccion_frecuencia(i) > max Then
                max = CSng(modelo.reduccion_frecuencia(i))
            End If
        Next

        For i As Integer = 1 To 31
            modelo.reduccion_frecuencia(i) = modelo.reduccion_frecuencia(i) - max
        Next


        ' Any loudspeaker type other than 0 marks the sensitivity as not authorised.
        If modelo.clf_header.hdrLspType <> 0 Then
            modelo.clf_header.sensibilidad_autorizada = False
        End If

        modelo.setName(modelo.clf_header.modelo)

        ' Removes characters outside code points 0..127 from the name. The padding characters in
        ' that range stay.
        modelo.setName(System.Text.RegularExpressions.Regex.Replace(CStr(modelo.getName()), "[^\u0000-\u007F]", String.Empty))

        ' Only second index 0..36 is copied into speaker model 1. Rows 37..72 of that model keep
        ' whatever values they had before.
        For horizontaal As Integer = 1 To 31

            For vertikaal As Integer = 0 To 36
                For plane7 As Integer = 0 To 72
                    Models.speakerModel(1).patron(horizontaal, vertikaal, plane7) = modelo.patron(horizontaal, vertikaal, plane7)
                Next
            Next

        Next


        For l = 1 To 31
            Models.speakerModel(1).reduccion_frecuencia(l) = modelo.reduccion_frecuencia(l)
        Next

    End Sub
End Class
