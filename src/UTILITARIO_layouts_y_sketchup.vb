' Imports and export handlers for a utility form that move speaker and plane layouts, polar
' radiation patterns and wireframes between the open project and plain text files, read and
' written one value per line. Readers fill acceso.project or Models.speakerModel(1). Writers dump
' whole models in a tagged 3.0 text layout or as edge and triangle lists in a JALMETO_SKETCHUP_101
' layout. Every pattern array is indexed patron(r, f, c) with r 1..31, f 0..36 and c 0..72. The
' batch buttons loop over the first numero_de_modelos_speaker minus NUMERO_DE_SPEAKERS_OCULTOS
' models and call the single-model exporters once for each.
Imports System.IO

Partial Public Class UTILITARIO
    Inherits System.Windows.Forms.Form

    Private Sub Button20_Click(sender As System.Object, e As System.EventArgs) Handles Button20.Click
        Dim ofd As New OpenFileDialog
        If ofd.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        ' The file must hold 100 speaker lines (20 speakers × 5 values) and then 160 plane lines
        ' (20 planes × 8 values), in exactly this read order, because nothing in the file marks
        ' where each field is.
        Dim reader As New StreamReader(ofd.OpenFile)
        With acceso.project
            For i = 1 To 20
                ' The Y position and the Y rotation are negated as they are read, so the file
                ' stores them with the opposite sign to the project.
                .speaker(i).forma.setUbicacion_Y(-Val(reader.ReadLine))
                .speaker(i).forma.setUbicacion_X(Val(reader.ReadLine))
                .speaker(i).forma.setUbicacion_Z(Val(reader.ReadLine))
                .speaker(i).forma.setRotacion_z(Val(reader.ReadLine))
                .speaker(i).forma.setRotacion_y(-Val(reader.ReadLine))
                ' Each object's points are rebuilt right after its fields are set, so the geometry
                ' matches the new position before the controls refresh below.
                .speaker(i).forma.actualizar_puntos()
            Next i

            For i = 1 To 20
                .plano(i).setUbicacion_Y(-Val(reader.ReadLine))
                .plano(i).setUbicacion_X(Val(reader.ReadLine))
                .plano(i).setUbicacion_Z(Val(reader.ReadLine))
                .plano(i).setL(Val(reader.ReadLine))
                .plano(i).setAlfa(Val(reader.ReadLine))
                .plano(i).setRotacion(Val(reader.ReadLine))
                .plano(i).setAncho1(Val(reader.ReadLine))
                .plano(i).setAncho2(Val(reader.ReadLine))
                .plano(i).actualizar_puntos()
            Next i
        End With
        reader.Close()
        ' The controls are refreshed and the system change notice is raised only after both loops
        ' have finished, so the UI never shows a half-loaded layout.
        Controles.actualiza_controles()
        Manejador.variacion_en_sistema(False)
    End Sub


    Private Sub Button21_Click(sender As System.Object, e As System.EventArgs) Handles Button21.Click
        Dim enter As String = Chr(13) & Chr(10)

        Dim ofd As New OpenFileDialog
        If ofd.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim reader As New StreamReader(ofd.OpenFile)
        ' Speaker model 1 is reset to -100 everywhere before any file is read. If the second
        ' dialog is cancelled, the method exits and leaves that model at -100 while modelo holds
        ' only the partly built pattern.
        For r = 1 To 31
            For f = 0 To 36
                For c = 0 To 72
                    Models.speakerModel(1).patron(r, f, c) = -100.0
                Next c
            Next f
        Next r

        'cargamos la curva vertical a ambos lados (0 grados)
        For r = 1 To 31
            For c = 0 To 36
                ' Each file holds 31 × 37 = 1147 lines, ordered by r and then by c from 0 to 36.
                ' These fill half of row f=0, one side of the horizontal sweep.
                modelo.patron(r, 0, c) = Val(reader.ReadLine)
            Next c
        Next r
        reader.Close()

        'duplicamos la curva
        For r = 1 To 31
            For c = 0 To 36
                ' Column 36 is the mirror axis: c=1 writes index 37 from index 35, and c=36 writes
                ' index 72 from index 0. This gives all 73 columns of the row.
                modelo.patron(r, 0, c + 36) = modelo.patron(r, 0, 36 - c)
            Next c
        Next r
        'cargamos la curva a 10 grados hacia abajo
        ofd = New OpenFileDialog
        If ofd.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim reader2 As New StreamReader(ofd.OpenFile)

        For r = 1 To 31
            For c = 0 To 36
                ' The second file fills row f=18 in the same way. Rows 0 and 18 are the two
                ' measured vertical angles that the later steps build from.
                modelo.patron(r, 18, c) = Val(reader2.ReadLine)
            Next c
        Next r
        reader2.Close()
        'duplicamos la curva
        For r = 1 To 31
            For c = 0 To 36
                modelo.patron(r, 18, c + 36) = modelo.patron(r, 18, 36 - c)
            Next c
        Next r
        'interpolamos los outputs horizontales
        For r = 1 To 31
            For f = 1 To 17
                For c = 0 To 72
                    ' Rows 1..17 blend linearly between row 0 and row 18 by weight f/18. For
                    ' example, f=6 gives (2/3)·row0 + (1/3)·row18, and f=9 gives their plain
                    ' average.
                    modelo.patron(r, f, c) = (modelo.patron(r, 18, c) * f + modelo.patron(r, 0, c) * (18 - f)) / 18.0
                Next c
            Next f
        Next r
        'los ponemos para abajo
        For r = 1 To 31
            For f = 0 To 18
                For c = 0 To 72
                    ' Rows 18..36 mirror rows 0..18 around row 18: f=1 copies row 17 into row 19,
                    ' and f=18 copies row 0 into row 36.
                    modelo.patron(r, f + 18, c) = modelo.patron(r, 18 - f, c)
                Next c
            Next f
        Next r
        'duplicamos para la otra parte
        For r = 1 To 31
            For f = 0 To 36

                For c = 0 To 36
                    ' This copies columns 0..36 into 72..36 for every row, with the same relation
                    ' patron(72-k)=patron(k) as the earlier row mirrors, so all 37 rows end up
                    ' symmetric about column 36.
                    modelo.patron(r, f, 72 - c) = modelo.patron(r, f, c)

                Next c
            Next f
        Next r

        'se lo asignamos a speakerModel(1)
        For r = 1 To 31

            For f = 0 To 36
                For c = 0 To 72
                    ' modelo serves as the working grid. It is copied into speaker model 1 only
                    ' here, after every fill and mirror step has finished.
                    Models.speakerModel(1).patron(r, f, c) = modelo.patron(r, f, c)
                Next c
            Next f
        Next r
    End Sub

    Private Sub Button22_Click(sender As System.Object, e As System.EventArgs) Handles Button22.Click
        Dim enter As String = Chr(13) & Chr(10)

        Dim oldf As New SaveFileDialog
        If oldf.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim escribidor As New StreamWriter(oldf.OpenFile)
        ' The first line is the fixed number 130. Button23 reads that first line into setMaxSpl.
        escribidor.WriteLine(130)
        For r = 1 To 31
            ' The 31 values at patron(r,0,0) take the place of the frequency block that Button23
            ' reads into reduccion_frecuencia, so the two line counts match.
            escribidor.WriteLine(System.Convert.ToString(modelo.patron(r, 0, 0), System.Globalization.CultureInfo.InvariantCulture))
        Next r

        For r = 1 To 31
            For f = 0 To 36

                For c = 0 To 72
                    ' InvariantCulture keeps the decimal point fixed no matter the system locale.
                    ' The whole dump is 1 + 31 + 31·37·73 = 83,763 lines.
                    escribidor.WriteLine(System.Convert.ToString(modelo.patron(r, f, c), System.Globalization.CultureInfo.InvariantCulture))
                Next c

            Next f
        Next r
        escribidor.Close()
        escribidor.Dispose()
    End Sub

    Private Sub Button23_Click(sender As System.Object, e As System.EventArgs) Handles Button23.Click
        Dim ofd As New OpenFileDialog
        If ofd.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        ' The expected layout is one max SPL line, then 31 frequency lines, then 83,731 pattern
        ' lines with r outermost and c innermost, the same order Button22 writes.
        Dim reader As New StreamReader(ofd.OpenFile)
        Dim i As Integer
        i = 1
        Models.speakerModel(i).setMaxSpl(Val(reader.ReadLine))

        For r = 1 To 31
            Models.speakerModel(i).reduccion_frecuencia(r) = Val(reader.ReadLine)
        Next r
        For r = 1 To 31
            For f = 0 To 36
                For c = 0 To 72
                    Models.speakerModel(i).patron(r, f, c) = Val(reader.ReadLine)
                Next c
            Next f
        Next r
        reader.Close()
    End Sub

    Private Sub Button24_Click(sender As System.Object, e As System.EventArgs) Handles Button24.Click
        ' This exports the current speaker 1 model and suggests "hola" as the default file name.
        exportaCaja1ParaSketchup("hola")
    End Sub
    ''' <summary>
    ''' Writes one model as a tagged text file: header, date, eight property lines, then the
    ''' sections RespuestaDeFrecuencia, PatronPolar, Wireframe (LINEAS and FACES) and a closing
    ''' marker. Numbers and the date use the current culture, so the decimal separator depends on
    ''' the locale.
    ''' </summary>
    Private Sub exportaModeloTresPuntoCero(m As Model)
        Dim salidor As New SaveFileDialog

        salidor.AddExtension = True
        salidor.DefaultExt = "txt"
        salidor.FileName = m.getName & "_3_0"

        ' Cancelling the dialog skips only this model, so the batch export in Button29 goes on to
        ' the next one.
        If salidor.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim writer As New StreamWriter(salidor.OpenFile)
        writer.WriteLine("Jalmeto 3.0")
        writer.WriteLine(Date.Today.ToString)
        writer.WriteLine(m.getName)
        writer.WriteLine(m.getTipoRadiador)
        writer.WriteLine(m.getMaxSpl)
        writer.WriteLine(m.getPesoKg)
        writer.WriteLine(m.getPowerRating)
        writer.WriteLine(m.getUrlInfo)
        writer.WriteLine(m.getPrecio)
        writer.WriteLine("RespuestaDeFrecuencia")
        For f = 1 To 31
            writer.WriteLine(m.reduccion_frecuencia(f))
        Next f
        writer.WriteLine("PatronPolar")
        For r = 1 To 31
            For c = 0 To 36
                ' Here c runs over the second index (0..36) and f over the third (0..72). The
                ' output order is the same as Button22's, even though the loop names are swapped.
                For f = 0 To 72
                    writer.WriteLine(m.patron(r, c, f))
                Next f
            Next c
        Next r
        writer.WriteLine("Wireframe")
        writer.WriteLine("LINEAS")
        ' Each line of the wireframe is written as six coordinates and each triangle as nine. Both
        ' counts come before their blocks so a reader knows how many records to take.
        writer.WriteLine(m.forma.dibujo.numeroDeLineas)
        For i = 1 To m.forma.dibujo.numeroDeLineas
            writer.WriteLine(m.forma.dibujo.linea(i).vertice1.x)
            writer.WriteLine(m.forma.dibujo.linea(i).vertice1.y)
            writer.WriteLine(m.forma.dibujo.linea(i).vertice1.z)
            writer.WriteLine(m.forma.dibujo.linea(i).vertice2.x)
            writer.WriteLine(m.forma.dibujo.linea(i).vertice2.y)
            writer.WriteLine(m.forma.dibujo.linea(i).vertice2.z)
        Next i
        writer.WriteLine("FACES")
        writer.WriteLine(m.forma.dibujo.numeroDeTriangulos)
        For t = 1 To m.forma.dibujo.numeroDeTriangulos
            writer.WriteLine(m.forma.dibujo.tr(t).p(1).x)
            writer.WriteLine(m.forma.dibujo.tr(t).p(1).y)
            writer.WriteLine(m.forma.dibujo.tr(t).p(1).z)
            writer.WriteLine(m.forma.dibujo.tr(t).p(2).x)
            writer.WriteLine(m.forma.dibujo.tr(t).p(2).y)
            writer.WriteLine(m.forma.dibujo.tr(t).p(2).z)
            writer.WriteLine(m.forma.dibujo.tr(t).p(3).x)
            writer.WriteLine(m.forma.dibujo.tr(t).p(3).y)
            writer.WriteLine(m.forma.dibujo.tr(t).p(3).z)

        Next t
        writer.WriteLine("Fin de archivo 3.0")
        writer.Close()
        writer.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the geometry of the model on direct.project.speaker(1) as a closed outline for each
    ''' face and a fan of triangles for each face. Each record ends with the fixed layer name
    ''' "Layer0".
    ''' </summary>
    Private Sub exportaCaja1ParaSketchup(nombre As String)
        Dim salidor As New SaveFileDialog
        salidor.AddExtension = True
        salidor.DefaultExt = "danleyskp"
        salidor.FileName = nombre

        If salidor.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim writer As New StreamWriter(salidor.OpenFile)

        Dim m As Model
        m = direct.project.speaker(1).getModel

        Dim cont As Integer = 0

        writer.WriteLine("JALMETO_SKETCHUP_101")
        writer.WriteLine("LINEAS")
        ' The edge count equals the total number of vertices, because each face of n vertices
        ' gives n-1 edges from the inner loop plus one closing edge. A quad gives 4 edges.
        For c = 1 To m.forma.numero_de_caras
            For j = 1 To m.forma.cara(c).numero_de_vertices
                cont = cont + 1
            Next j
        Next c
        writer.WriteLine(cont)
        For i = 1 To m.forma.numero_de_caras
            For j = 1 To m.forma.cara(i).numero_de_vertices - 1
                writer.WriteLine(m.forma.cara(i).vertice(j).x)
                writer.WriteLine(m.forma.cara(i).vertice(j).y)
                writer.WriteLine(m.forma.cara(i).vertice(j).z)
                writer.WriteLine(m.forma.cara(i).vertice(j + 1).x)
                writer.WriteLine(m.forma.cara(i).vertice(j + 1).y)
                writer.WriteLine(m.forma.cara(i).vertice(j + 1).z)
                writer.WriteLine("Layer0")
            Next j
            ' This closing edge joins the last vertex back to vertex 1 so each face outline is a
            ' closed loop.
            writer.WriteLine(m.forma.cara(i).vertice(m.forma.cara(i).numero_de_vertices).x)
            writer.WriteLine(m.forma.cara(i).vertice(m.forma.cara(i).numero_de_vertices).y)
            writer.WriteLine(m.forma.cara(i).vertice(m.forma.cara(i).numero_de_vertices).z)
            writer.WriteLine(m.forma.cara(i).vertice(1).x)
            writer.WriteLine(m.forma.cara(i).vertice(1).y)
            writer.WriteLine(m.forma.cara(i).vertice(1).z)
            writer.WriteLine("Layer0")
        Next i
        writer.WriteLine("FACES")
        cont = 0
        For c = 1 To m.forma.numero_de_caras
            ' Each face of n vertices is split into n-2 triangles that fan out from vertex 1. A
            ' quad gives (1,2,3) and (1,3,4), and faces with fewer than 3 vertices give none.
            For j = 2 To m.forma.cara(c).numero_de_vertices - 1
                cont = cont + 1
            Next j
        Next c
        writer.WriteLine(cont)
        For i = 1 To m.forma.numero_de_caras
            For j = 2 To m.forma.cara(i).numero_de_vertices - 1
                writer.WriteLine(m.forma.cara(i).vertice(1).x)
                writer.WriteLine(m.forma.cara(i).vertice(1).y)
                writer.WriteLine(m.forma.cara(i).vertice(1).z)
                writer.WriteLine(m.forma.cara(i).vertice(j).x)
                writer.WriteLine(m.forma.cara(i).vertice(j).y)
                writer.WriteLine(m.forma.cara(i).vertice(j).z)
                writer.WriteLine(m.forma.cara(i).vertice(j + 1).x)
                writer.WriteLine(m.forma.cara(i).vertice(j + 1).y)
                writer.WriteLine(m.forma.cara(i).vertice(j + 1).z)
                writer.WriteLine("Layer0")
                ' Each triangle record ends with the layer name and three lines holding 255, so it
                ' is 13 lines long against 7 for an edge record.
                writer.WriteLine("255")
                writer.WriteLine("255")
                writer.WriteLine("255")
            Next j
        Next i

        writer.Close()
        writer.Dispose()

    End Sub

    Private Sub Button25_Click(sender As System.Object, e As System.EventArgs) Handles Button25.Click
        ' Only the first count-minus-hidden models are visited, so the last
        ' NUMERO_DE_SPEAKERS_OCULTOS entries are skipped. Speaker 1 keeps the last model visited
        ' once the loop ends.
        For i As Integer = 1 To Models.numero_de_modelos_speaker - Models.NUMERO_DE_SPEAKERS_OCULTOS
            acceso.project.speaker(1).setModelo(Models.speakerModel(i))
            ' The wireframe is rebuilt before the export so the geometry written belongs to the
            ' model just assigned. Each model opens its own save dialog, with its name as the
            ' default.
            acceso.project.speaker(1).actualizar_wireframe()
            Dim nombre As String = acceso.project.speaker(1).modelo.getName
            exportaCaja1ParaSketchup(nombre)
        Next i
    End Sub



    Private Sub Button26_Click(sender As System.Object, e As System.EventArgs) Handles Button26.Click
        Dim enter As String = Chr(13) & Chr(10)
        Dim cadena As String

        For i = 1 To Models.numero_de_modelos_speaker - Models.NUMERO_DE_SPEAKERS_OCULTOS
            ' Each row is the name, the weight in kg and the weight in pounds (kg × 2.205),
            ' separated by tabs. Math.Round rounds halves to even, so 30 kg gives 66.15 and then
            ' 66. The string starts as Nothing, which & treats as empty.
            cadena = cadena & Models.speakerModel(i).getName & Chr(9) & Math.Round(Models.speakerModel(i).getPesoKg) & Chr(9) &
                Math.Round(Models.speakerModel(i).getPesoKg * 2.205) & enter
        Next i
        TextBox1.Text = cadena
    End Sub

    Private Sub Button27_Click(sender As System.Object, e As System.EventArgs) Handles Button27.Click
        ' Exports every visible object in the project as edges only. Speakers that are on give one
        ' closed outline per face, planes that are on give a four-edge loop, and the free drawing
        ' lines are added at the end. The FACES count is written as 0.
        With acceso.project

            Dim numero_de_datos As Integer = 0
            Dim cadena As String

            Dim salidor As New SaveFileDialog
            salidor.AddExtension = True
            salidor.DefaultExt = "danleyskp"

            salidor.ShowDialog()
            Dim writer As New StreamWriter(salidor.OpenFile)

            cadena = cadena & "JALMETO_SKETCHUP_101" & Chr(13) & Chr(10)
            cadena = cadena & "LINEAS" & Chr(13) & Chr(10)

            ' The first pass only counts edges so the total can be written ahead of the records.
            ' It uses the same rules as the pass below: n edges per face, 4 per plane and 1 per
            ' drawing line.
            For i = 1 To .numeroDeSpeakers
                If .speaker(i).isOn Then
                    With .speaker(i)
                        Dim datos As Integer = 0
                        For c = 1 To .forma.numero_de_caras
                            For v = 1 To .forma.cara(c).numero_de_vertices
                                datos = datos + 1
                            Next v
                        Next c
                        numero_de_datos = numero_de_datos + datos
                    End With
                End If
            Next i

            For i = 1 To .numeroDePlanos
                If .plano(i).isOn Then
                    numero_de_datos = numero_de_datos + 4
                End If
            Next i
            numero_de_datos = numero_de_datos + .dibujo.numero_de_lineas

            cadena = cadena & numero_de_datos & Chr(13) & Chr(10)

            For i = 1 To .numeroDeSpeakers
                If .speaker(i).isOn Then
                    With .speaker(i)
                        For c = 1 To .forma.numero_de_caras
                            'lineas externas
                            For v = 1 To .forma.cara(c).numero_de_vertices - 1
                                ' Speaker instances use the face points p(v) where model export
                                ' uses vertice(v), so the positions written come from the placed
                                ' speaker on the project.
                                cadena = cadena & .forma.cara(c).p(v).x & Chr(13) & Chr(10)
                                cadena = cadena & .forma.cara(c).p(v).y & Chr(13) & Chr(10)
                                cadena = cadena & .forma.cara(c).p(v).z & Chr(13) & Chr(10)
                                cadena = cadena & .forma.cara(c).p(v + 1).x & Chr(13) & Chr(10)
                                cadena = cadena & .forma.cara(c).p(v + 1).y & Chr(13) & Chr(10)
                                cadena = cadena & .forma.cara(c).p(v + 1).z & Chr(13) & Chr(10)
                                cadena = cadena & "Layer0" & Chr(13) & Chr(10)

                            Next v
                            cadena = cadena & .forma.cara(c).p(.forma.cara(c).numero_de_vertices).x & Chr(13) & Chr(10)
                            cadena = cadena & .forma.cara(c).p(.forma.cara(c).numero_de_vertices).y & Chr(13) & Chr(10)
                            cadena = cadena & .forma.cara(c).p(.forma.cara(c).numero_de_vertices).z & Chr(13) & Chr(10)
                            cadena = cadena & .forma.cara(c).p(1).x & Chr(13) & Chr(10)
                            cadena = cadena & .forma.cara(c).p(1).y & Chr(13) & Chr(10)
                            cadena = cadena & .forma.cara(c).p(1).z & Chr(13) & Chr(10)
                            cadena = cadena & "Layer0" & Chr(13) & Chr(10)

                        Next c
                    End With
                End If
            Next i

            For i = 1 To .numeroDePlanos
                If .plano(i).isOn Then
                    ' A plane is written as the closed loop p6→p4→p3→p5→p6. These four edges match
                    ' the 4 counted for each plane above.
                    cadena = cadena & .plano(i).p(6).x & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(6).y & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(6).z & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(4).x & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(4).y & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(4).z & Chr(13) & Chr(10)
                    cadena = cadena & "Layer0" & Chr(13) & Chr(10)


                    cadena = cadena & .plano(i).p(4).x & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(4).y & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(4).z & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(3).x & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(3).y & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(3).z & Chr(13) & Chr(10)
                    cadena = cadena & "Layer0" & Chr(13) & Chr(10)

                    cadena = cadena & .plano(i).p(3).x & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(3).y & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(3).z & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(5).x & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(5).y & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(5).z & Chr(13) & Chr(10)
                    cadena = cadena & "Layer0" & Chr(13) & Chr(10)


                    cadena = cadena & .plano(i).p(5).x & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(5).y & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(5).z & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(6).x & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(6).y & Chr(13) & Chr(10)
                    cadena = cadena & .plano(i).p(6).z & Chr(13) & Chr(10)
                    cadena = cadena & "Layer0" & Chr(13) & Chr(10)
                End If
            Next i

            For i = 1 To .dibujo.numero_de_lineas
                cadena = cadena & .dibujo.linea(i).p1.x & Chr(13) & Chr(10)
                cadena = cadena & .dibujo.linea(i).p1.y & Chr(13) & Chr(10)
                cadena = cadena & .dibujo.linea(i).p1.z & Chr(13) & Chr(10)
                cadena = cadena & .dibujo.linea(i).p2.x & Chr(13) & Chr(10)
                cadena = cadena & .dibujo.linea(i).p2.y & Chr(13) & Chr(10)
                cadena = cadena & .dibujo.linea(i).p2.z & Chr(13) & Chr(10)
                cadena = cadena & "Layer0" & Chr(13) & Chr(10)
            Next i

            cadena = cadena & "FACES" & Chr(13) & Chr(10)
            cadena = cadena & 0 & Chr(13) & Chr(10)

            ' The whole file is built in memory as one string and written in a single call.
            ' WriteLine adds one more line break after the final 0.
            writer.WriteLine(cadena)
            writer.Close()
            writer.Dispose()
        End With
    End Sub

    Private Sub Button28_Click(sender As System.Object, e As System.EventArgs) Handles Button28.Click
        Dim cadena As String

        For i As Integer = 1 To Models.numero_de_modelos_speaker - Models.NUMERO_DE_SPEAKERS_OCULTOS
            ' Builds one script line per model, with the name wrapped in Chr(34) double quotes. A
            ' model named X with max SPL 130 gives getModelByName("X").setMaxSpl(130).
            cadena = cadena & "getModelByName(" & Chr(34) & Models.speakerModel(i).getName & Chr(34) & ").setMaxSpl(" &
                    Models.speakerModel(i).getMaxSpl & ")" & Chr(13) & Chr(10)
        Next i
        TextBox1.Text = cadena
    End Sub

    Private Sub Button29_Click(sender As System.Object, e As System.EventArgs) Handles Button29.Click
        ' Writes each listed model in the 3.0 layout, opening one save dialog per model, over the
        ' same range as Button25.
        For i As Integer = 1 To Models.numero_de_modelos_speaker - Models.NUMERO_DE_SPEAKERS_OCULTOS
            Dim m As Model
            m = Models.speakerModel(i)
            exportaModeloTresPuntoCero(m)
        Next i
    End Sub

    Private Sub Button30_Click(sender As System.Object, e As System.EventArgs) Handles Button30.Click

    End Sub

    Private Sub Button31_Click(sender As System.Object, e As System.EventArgs) Handles Button31.Click
        Dim m As Model
        ' This exports whichever model the project's first speaker holds right now.
        m = acceso.project.speaker(1).modelo
        exportaModeloTresPuntoCero(m)
    End Sub

End Class
