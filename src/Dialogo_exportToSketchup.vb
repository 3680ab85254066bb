''' <summary>
''' Writes the current project's geometry to a text file for import into SketchUp. Three check boxes
''' choose which parts go in: speakers, audience planes and the drawing. inicializar must run before
''' the export button is used, because it loads the project that every pass reads. exportaProyecto
''' writes a header, then a LINEAS section and then a FACES section; for each section a first pass
''' computes the record count, which is written before the records themselves. Each line record
''' holds six coordinates and a layer name, and each face record holds nine coordinates, a layer
''' name and three colour values.
''' </summary>
Public Class Dialogo_exportToSketchup
    Dim sProject As New Text.StringBuilder
    Dim textoSpeakers_lineas As New Text.StringBuilder
    Dim textoSpeakers_faces As New Text.StringBuilder

    Dim numeroDeLineas_Speakers As Integer = 0
    Dim numeroDeFaces_Speakers As Integer = 0
    Private Sub Dialogo_exportToSketchup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Dim textoMaestro As New Text.StringBuilder

    Dim project As Projecto

    ''' <summary>
    ''' Copies the shared project reference and resets the speaker counters. Call this before
    ''' showing the dialog, because exportaProyecto and exportaDrawingWireframe read project without
    ''' checking it.
    ''' </summary>
    Public Sub inicializar()
        project = acceso.project
        numeroDeLineas_Speakers = 0
        numeroDeFaces_Speakers = 0
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        exportaProyecto()
    End Sub

    Private Sub exportaProyecto()
        sProject.Remove(0, sProject.Length)

        Dim dialogo As New SaveFileDialog
        dialogo.AddExtension = True
        dialogo.DefaultExt = "danleyskp"
        ' Cancelling the save dialog returns before any file is opened, so nothing is written and
        ' this form stays open.
        If dialogo.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If

        ' Both totals come from the drawing only and ignore the check boxes, so the warning
        ' reflects the drawing even when it is not exported.
        Dim numTriangulosMesh As Integer = project.dibujo.mesh.numeroDeTriangulos
        Dim numeroDeLineasWireframe As Integer = project.dibujo.numero_de_lineas

        ' This is only a warning, and the export continues after the message box. For example,
        ' 65000 triangles plus 6000 lines gives 71000, which shows it.
        If numTriangulosMesh + numeroDeLineasWireframe > 70000 Then
            MsgBox("This project has a huge wireframe, and it may take long to be imported from Sketchup")
        End If

        ' OpenFile returns the stream for the chosen path. The first two lines written identify
        ' the format and open the line section.
        Dim streamWriter As New System.IO.StreamWriter(dialogo.OpenFile)
        streamWriter.WriteLine("JALMETO_SKETCHUP_101")
        streamWriter.WriteLine("LINEAS")

        Dim puntosTotales As Integer
        puntosTotales = 0

        ' The check boxes are read once, so the counting pass and the writing pass use the same
        ' selection. A count that differs from the number of records actually written would shift
        ' every later record for whoever reads the file.
        Dim checkSpeakers As Boolean = CheckBoxSpeakers.Checked
        Dim checkAudiencias As Boolean = CheckBoxAudiencias.Checked
        Dim checkDrawing As Boolean = CheckBoxDrawing.Checked

        ' The first pass adds up how many line records the second pass will write, so the count
        ' can come before them. Example: two active speakers with 10 and 5 lines, three active
        ' planes and a drawing of 100 lines give 10 + 5 + 3*4 + 100 = 127.
        If checkSpeakers Then
            Dim speakerNum As Integer
            For speakerNum = 1 To project.numeroDeSpeakers
                If project.speaker(speakerNum).isOn Then
                    puntosTotales += project.speaker(speakerNum).forma.dibujo.numeroDeLineas
                End If
            Next
        End If

        If checkAudiencias Then
            Dim planoNum As Integer
            For planoNum = 1 To project.numeroDePlanos
                If project.plano(planoNum).isOn Then
                    ' Each active plane adds exactly four edge records, matching the four edges
                    ' written for it below.
                    puntosTotales += 4
                End If
            Next
        End If

        If checkDrawing Then
            puntosTotales += project.dibujo.numero_de_lineas
        End If

        streamWriter.WriteLine(puntosTotales)

        ' In the second pass each line record takes seven text lines: x, y, z of both endpoints,
        ' then the layer name. Speakers that are off are skipped here just as in the count.
        If checkSpeakers Then
            Dim speakerNum As Integer

            For speakerNum = 1 To project.numeroDeSpeakers
                If project.speaker(speakerNum).isOn Then
                    Dim speakerDibujo As MeshDeSpeaker = project.speaker(speakerNum).forma.dibujo

                    For lineaNum = 1 To speakerDibujo.numeroDeLineas
                        streamWriter.WriteLine(speakerDibujo.linea(lineaNum).vertice1.x)
                        streamWriter.WriteLine(speakerDibujo.linea(lineaNum).vertice1.y)
                        streamWriter.WriteLine(speakerDibujo.linea(lineaNum).vertice1.z)
                        streamWriter.WriteLine(speakerDibujo.linea(lineaNum).vertice2.x)
                        streamWriter.WriteLine(speakerDibujo.linea(lineaNum).vertice2.y)
                        streamWriter.WriteLine(speakerDibujo.linea(lineaNum).vertice2.z)
                        ' The string has no format placeholders, so this overload writes just
                        ' "Speakers" and the contents of textoMaestro do not appear in the output.
                        streamWriter.WriteLine("Speakers", textoMaestro)
                    Next
                End If
            Next
        End If

        If checkAudiencias Then
            Dim puntoA As punto3d
            Dim puntoB As punto3d

            Dim p1 As New punto3d
            Dim p2 As New punto3d
            Dim p3 As New punto3d
            Dim p4 As New punto3d

            Dim planoNum As Integer
            For planoNum = 1 To project.numeroDePlanos
                If project.plano(planoNum).isOn Then
                    ' Corners 5, 3, 4 and 6 are taken in that order so that the four edges below
                    ' (5-3, 3-4, 4-6, 6-5) form a closed loop around the plane.
                    p1 = project.plano(planoNum).p(5)
                    p2 = project.plano(planoNum).p(3)
                    p3 = project.plano(planoNum).p(4)
                    p4 = project.plano(planoNum).p(6)

                    'We export just the edge of the planes

                    puntoB = p1
                    puntoA = p2
                    streamWriter.WriteLine(puntoB.x)
                    streamWriter.WriteLine(puntoB.y)
                    streamWriter.WriteLine(puntoB.z)
                    streamWriter.WriteLine(puntoA.x)
                    streamWriter.WriteLine(puntoA.y)
                    streamWriter.WriteLine(puntoA.z)
                    streamWriter.WriteLine("Audiences")

                    puntoB = p2
                    puntoA = p3
                    streamWriter.WriteLine(puntoB.x)
                    streamWriter.WriteLine(puntoB.y)
                    streamWriter.WriteLine(puntoB.z)
                    streamWriter.WriteLine(puntoA.x)
                    streamWriter.WriteLine(puntoA.y)
                    streamWriter.WriteLine(puntoA.z)
                    streamWriter.WriteLine("Audiences")

                    puntoB = p3
                    puntoA = p4
                    streamWriter.WriteLine(puntoB.x)
                    streamWriter.WriteLine(puntoB.y)
                    streamWriter.WriteLine(puntoB.z)
                    streamWriter.WriteLine(puntoA.x)
                    streamWriter.WriteLine(puntoA.y)
                    streamWriter.WriteLine(puntoA.z)
                    streamWriter.WriteLine("Audiences")

                    puntoB = p4
                    puntoA = p1
                    streamWriter.WriteLine(puntoB.x)
                    streamWriter.WriteLine(puntoB.y)
                    streamWriter.WriteLine(puntoB.z)
                    streamWriter.WriteLine(puntoA.x)
                    streamWriter.WriteLine(puntoA.y)
                    streamWriter.WriteLine(puntoA.z)
                    streamWriter.WriteLine("Audiences")
                End If
            Next
        End If

        If checkDrawing Then

            Dim p1 As punto3d
            Dim p2 As punto3d

            Dim lineaNum As Integer
            ' Wireframe edges come from the drawing's line list through its p1 and p2 endpoints,
            ' and each is tagged with the Wireframe layer.
            For lineaNum = 1 To project.dibujo.numero_de_lineas
                p1 = project.dibujo.linea(lineaNum).p1
                p2 = project.dibujo.linea(lineaNum).p2

                streamWriter.WriteLine(p1.x)
                streamWriter.WriteLine(p1.y)
                streamWriter.WriteLine(p1.z)
                streamWriter.WriteLine(p2.x)
                streamWriter.WriteLine(p2.y)
                streamWriter.WriteLine(p2.z)

                streamWriter.WriteLine("Wireframe")
            Next
        End If


        ' The face count follows the same selection rules as the line count: active speakers plus
        ' the drawing mesh when chosen. Audience planes add no faces.
        Dim numeroDetriangulosTotales As Integer
        numeroDetriangulosTotales = 0

        If checkSpeakers Then
            Dim speakerNum As Integer
            For speakerNum = 1 To project.numeroDeSpeakers
                If project.speaker(speakerNum).isOn Then
                    numeroDetriangulosTotales += project.speaker(speakerNum).forma.dibujo.numeroDeTriangulos
                End If
            Next
        End If
        If checkDrawing Then
            numeroDetriangulosTotales += project.dibujo.mesh.numeroDeTriangulos
        End If

        ' The FACES marker and its count follow the last line record directly, so the earlier line
        ' count is what marks where that section ends.
        streamWriter.WriteLine("FACES")
        streamWriter.WriteLine(numeroDetriangulosTotales)

        If checkSpeakers Then
            Dim speakerNum As Integer
            For speakerNum = 1 To project.numeroDeSpeakers
                If project.speaker(speakerNum).isOn Then
                    Dim speakerDibujo As MeshDeSpeaker = project.speaker(speakerNum).forma.dibujo

                    ' Each face record takes thirteen text lines: x, y, z of the three vertices,
                    ' then the layer name, then red, green and blue.
                    For TriangleNum = 1 To speakerDibujo.numeroDeTriangulos

                        streamWriter.WriteLine(speakerDibujo.tr(TriangleNum).p(1).x)
                        streamWriter.WriteLine(speakerDibujo.tr(TriangleNum).p(1).y)
                        streamWriter.WriteLine(speakerDibujo.tr(TriangleNum).p(1).z)
                        streamWriter.WriteLine(speakerDibujo.tr(TriangleNum).p(2).x)
                        streamWriter.WriteLine(speakerDibujo.tr(TriangleNum).p(2).y)
                        streamWriter.WriteLine(speakerDibujo.tr(TriangleNum).p(2).z)
                        streamWriter.WriteLine(speakerDibujo.tr(TriangleNum).p(3).x)
                        streamWriter.WriteLine(speakerDibujo.tr(TriangleNum).p(3).y)
                        streamWriter.WriteLine(speakerDibujo.tr(TriangleNum).p(3).z)
                        streamWriter.WriteLine("Speakers")
                        ' Speaker faces always get the fixed colour 200, 0, 0, whatever the
                        ' speaker mesh holds.
                        streamWriter.WriteLine(200)
                        streamWriter.WriteLine(0)
                        streamWriter.WriteLine(0)
                    Next
                End If
            Next
        End If

        'Here we export the drawing

        If checkDrawing Then
            ' Drawing triangles carry their own r, g and b values from the mesh, unlike the fixed
            ' speaker colour.
            For TriangleNum = 1 To project.dibujo.mesh.numeroDeTriangulos

                streamWriter.WriteLine(project.dibujo.mesh.tr(TriangleNum).p(1).x)
                streamWriter.WriteLine(project.dibujo.mesh.tr(TriangleNum).p(1).y)
                streamWriter.WriteLine(project.dibujo.mesh.tr(TriangleNum).p(1).z)
                streamWriter.WriteLine(project.dibujo.mesh.tr(TriangleNum).p(2).x)
                streamWriter.WriteLine(project.dibujo.mesh.tr(TriangleNum).p(2).y)
                streamWriter.WriteLine(project.dibujo.mesh.tr(TriangleNum).p(2).z)
                streamWriter.WriteLine(project.dibujo.mesh.tr(TriangleNum).p(3).x)
                streamWriter.WriteLine(project.dibujo.mesh.tr(TriangleNum).p(3).y)
                streamWriter.WriteLine(project.dibujo.mesh.tr(TriangleNum).p(3).z)
                streamWriter.WriteLine("Wireframe")

                'We add color to the mesh

                streamWriter.WriteLine(project.dibujo.mesh.tr(TriangleNum).r)
                streamWriter.WriteLine(project.dibujo.mesh.tr(TriangleNum).g)
                streamWriter.WriteLine(project.dibujo.mesh.tr(TriangleNum).b)
            Next
        End If

        ' Closing the writer flushes buffered text and closes the stream returned by OpenFile. The
        ' form closes only after a completed export.
        streamWriter.Close()
        streamWriter.Dispose()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Appends the text followed by a carriage return and a line feed to the given builder.
    ''' </summary>
    Private Sub agregaLinea(ByVal texto As String, ByVal builder As Text.StringBuilder)
        builder.Append(texto + Chr(13) + Chr(10))
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        exportaDrawingWireframe()
    End Sub
    ''' <summary>
    ''' Writes only the drawing, with every record on Layer0, in the same header and section layout.
    ''' Line endpoints come from vertice1 and vertice2, and every face gets the colour 255, 255,
    ''' 255.
    ''' </summary>
    Private Sub exportaDrawingWireframe()
        Dim dialogo As New SaveFileDialog
        dialogo.AddExtension = True
        dialogo.DefaultExt = "danleyskp"
        If dialogo.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If

        Dim streamWriter As New System.IO.StreamWriter(dialogo.OpenFile)
        streamWriter.WriteLine("JALMETO_SKETCHUP_101")
        streamWriter.WriteLine("LINEAS")

        ' Only drawing lines are written here, so the line count is simply the drawing's number of
        ' lines.
        streamWriter.WriteLine(project.dibujo.numero_de_lineas)
        For lineaNum = 1 To project.dibujo.numero_de_lineas
            streamWriter.WriteLine(project.dibujo.linea(lineaNum).vertice1.x)
            streamWriter.WriteLine(project.dibujo.linea(lineaNum).vertice1.y)
            streamWriter.WriteLine(project.dibujo.linea(lineaNum).vertice1.z)
            streamWriter.WriteLine(project.dibujo.linea(lineaNum).vertice2.x)
            streamWriter.WriteLine(project.dibujo.linea(lineaNum).vertice2.y)
            streamWriter.WriteLine(project.dibujo.linea(lineaNum).vertice2.z)
            streamWriter.WriteLine("Layer0")
        Next

        streamWriter.WriteLine("FACES")
        ' The face count is the mesh's triangle count, with one record written per triangle below.
        streamWriter.WriteLine(project.dibujo.mesh.numeroDeTriangulos)
        For TriangleNum = 1 To project.dibujo.mesh.numeroDeTriangulos
            streamWriter.WriteLine(project.dibujo.mesh.tr(TriangleNum).p(1).x)
            streamWriter.WriteLine(project.dibujo.mesh.tr(TriangleNum).p(1).y)
            streamWriter.WriteLine(project.dibujo.mesh.tr(TriangleNum).p(1).z)
            streamWriter.WriteLine("Layer0")

            streamWriter.WriteLine("255")
            streamWriter.WriteLine("255")
            streamWriter.WriteLine("255")
        Next

        ' Unlike exportaProyecto, this method leaves the form open after the file is closed.
        streamWriter.Close()

    End Sub

End Class
