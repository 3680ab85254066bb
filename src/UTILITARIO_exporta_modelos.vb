' Event handlers on a utility form that export and import loudspeaker model data, taken either
' from the project's first speaker or from the global speakerModel list. Some handlers build text,
' such as script-style assignments, colour tables and name lists, and show it in a text box.
' Others write plain-text files with one value per line, in a fixed order: max SPL, 31 frequency
' reductions, then a 31×37×73 polar block (frequency 1–31, second index 0–36, third index 0–72),
' optionally followed by wireframe geometry. Binary save and load are delegated to
' Drivers.DriverModelBinaryWriter.
Imports System.IO
Imports Direct.Munkres
Imports Direct.MunkresScaling
Imports Direct.MatrixTree
Imports OpenTK
Imports OpenTK.Graphics
Imports QuickFont


Partial Public Class UTILITARIO
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl

    ''' <summary>
    ''' Builds script text that fills one new speakerModel slot with the first speaker's name,
    ''' brand, max SPL, a normalised on-axis response, the 2D wireframe and a normalised polar
    ''' table, then places it in TextBox56 for copying.
    ''' </summary>
    Private Sub Button42_Click(sender As Object, e As EventArgs) Handles Button42.Click
        Dim frec As Double
        Dim modelo As Model
        Dim dibujo As MeshDeSpeaker
        Dim spl_maximo As Double
        Dim i, j As Integer

        Dim ident As String
        Dim cr As String

        ' The crossover is switched off before the SPL samples below are taken, and this handler
        ' does not switch it back on.
        acceso.project.speaker(1).set_crossover_On(False)
        modelo = acceso.project.speaker(1).modelo
        cr = vbNewLine

        ' The emitted script increments its own counter and binds nn to it, so every assignment
        ' that follows targets the newly added slot.
        ident = "numeroDeModelos++;" & cr & cr

        ident &= "let nn = numeroDeModelos;" & cr

        ident &= "speakerModel[nn] = new Model();" & cr
        ident &= "speakerModel[nn].name = " & Chr(34) & modelo.getName & Chr(34) & ";" & cr
        ident &= "speakerModel[nn].marca = " & Chr(34) & modelo.marca & Chr(34) & ";" & cr


        ident &= cr & cr


        ident &= "speakerModel[nn].maxSpl = " & acceso.project.speaker(1).modelo.getMaxSpl & ";" & cr
        ident &= cr
        ident &= "//Respuesta:" & cr
        ident &= cr

        ' The response is sampled at a single point with x set to 1; the other coordinates are
        ' whatever punto3d starts with.
        Dim P As New punto3d
        P.setX(1)
        ' -100000 is a floor below any level the loop can return, so the first band always becomes
        ' the running peak.
        spl_maximo = -100000
        ' First pass over the 31 ISO bands, which finds the peak SPL so the second pass can
        ' express each band relative to it.
        For i = 1 To 31
            frec = Constantes.get_frecuencia_iso(i)
            If (acceso.project.speaker(1).calcula_spl_3d_lentoPARAAPP(P, frec) > spl_maximo) Then
                spl_maximo = acceso.project.speaker(1).calcula_spl_3d_lentoPARAAPP(P, frec)
            End If
        Next


        For i = 1 To 31
            frec = Constantes.get_frecuencia_iso(i)
            ' Each value is written relative to the peak, so the loudest band becomes 0 and the
            ' others are negative; for example, a band at 92 dB with a 95 dB peak is emitted as
            ' -3.
            ident &= "speakerModel[nn].respuesta[" & CStr(i) & "] = " & acceso.project.speaker(1).calcula_spl_3d_lentoPARAAPP(P, frec) - spl_maximo & ";" & cr

        Next
        ident &= cr & cr
        ident &= "//Figura:" & cr
        ident &= cr

        dibujo = acceso.project.speaker(1).modelo.forma.dibujo

        ' Only the x and y of each line's two vertices are emitted, and any z coordinate is
        ' dropped from this script output.
        ident &= "speakerModel[nn].figura.numeroDeLineas = " & dibujo.numeroDeLineas & ";" & cr
        For i = 1 To dibujo.numeroDeLineas
            ' The vertex coordinates are formatted with the invariant culture, so the emitted
            ' script text always uses a dot as the decimal separator.
            ident &= "speakerModel[nn].figura.linea[" & CStr(i) & "].p1.x = " & dibujo.linea(i).vertice1.x.ToString(System.Globalization.CultureInfo.InvariantCulture) & ";" & cr
            ident &= "speakerModel[nn].figura.linea[" & CStr(i) & "].p1.y = " & dibujo.linea(i).vertice1.y.ToString(System.Globalization.CultureInfo.InvariantCulture) & ";" & cr
            ident &= "speakerModel[nn].figura.linea[" & CStr(i) & "].p2.x = " & dibujo.linea(i).vertice2.x.ToString(System.Globalization.CultureInfo.InvariantCulture) & ";" & cr
            ident &= "speakerModel[nn].figura.linea[" & CStr(i) & "].p2.y = " & dibujo.linea(i).vertice2.y.ToString(System.Globalization.CultureInfo.InvariantCulture) & ";" & cr

        Next

        ident &= cr & cr
        ident &= "//Patron polar:" & cr
        ident &= cr
        ' Each frequency is normalised separately, using only the slice where the second polar
        ' index is 0, over all 73 values of the third index.
        For i = 1 To 31
            spl_maximo = -100000
            For j = 0 To 72
                If (modelo.patron(i, 0, j) > spl_maximo) Then
                    spl_maximo = modelo.patron(i, 0, j)
                End If
            Next


            For j = 0 To 72
                ' After subtracting the band's own peak, the largest entry in each row is 0.
                ident &= "speakerModel[nn].patron[" & CStr(i) & "][" & CStr(j) & "] = " & CStr(modelo.patron(i, 0, j) - spl_maximo) & ";" & cr
            Next
        Next

        TextBox56.Text = ident
    End Sub
    ''' <summary>
    ''' Hides the tab control on the main form.
    ''' </summary>
    Private Sub Button44_Click(sender As Object, e As EventArgs) Handles Button44.Click
        acceso.mainForm.TabControl1.Visible = False
    End Sub
    ''' <summary>
    ''' Adds 20 speakers in a row, then refreshes the controls once and signals the system change
    ''' once, rather than once per speaker.
    ''' </summary>
    Private Sub Button45_Click(sender As Object, e As EventArgs) Handles Button45.Click
        Dim i As Integer
        Dim proj As Projecto
        proj = acceso.project
        For i = 1 To 20
            añadeUnSpeaker()
        Next
        actualiza_controles()
        variacion_en_sistema(False)
    End Sub
    ''' <summary>
    ''' Lists every loaded model as its name and max SPL, separated by two tabs, one model per line,
    ''' using indexes 1 to numero_de_modelos_speaker.
    ''' </summary>
    Private Sub Button46_Click(sender As Object, e As EventArgs) Handles Button46.Click
        Dim i As Integer
        Dim nombres As String = ""

        For i = 1 To numero_de_modelos_speaker
            nombres = nombres & speakerModel(i).getName() & vbTab & vbTab & speakerModel(i).getMaxSpl & vbNewLine
        Next

        textboxTresPuntoCero.Text = nombres
    End Sub
    ''' <summary>
    ''' Handles both Button47 and Button50. It emits one color_spl assignment per entry of
    ''' color_spl2 with alpha fixed at 255. ident starts as Nothing, which VB string concatenation
    ''' treats as empty.
    ''' </summary>
    Private Sub Button47_Click(sender As Object, e As EventArgs) Handles Button47.Click, Button50.Click
        Dim i As Integer
        Dim cr As String
        Dim ident As String

        cr = vbNewLine

        For i = 1 To numeroDeColorMaximo2
            ident &= "color_spl[" & i & "]= Color.FromArgb(255, " & color_spl2(i).R & " , " & color_spl2(i).G & " , " & color_spl2(i).B & ")" & cr
        Next
        textboxTresPuntoCero.Text = ident

    End Sub
    ''' <summary>
    ''' Dumps speakerModel(1) in the same order as the file exporters, but without section tags: 1
    ''' max SPL line, 31 reduction lines and 31×37×73 = 83,731 polar lines, 83,763 lines in all.
    ''' </summary>
    Private Sub Button48_Click(sender As Object, e As EventArgs) Handles Button48.Click
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim texto As String

        texto &= speakerModel(1).getMaxSpl & vbNewLine
        For i = 1 To 31
            texto &= speakerModel(1).reduccion_frecuencia(i) & vbNewLine
        Next
        For j = 1 To 31
            For k = 0 To 36
                For i = 0 To 72
                    texto &= speakerModel(1).patron(j, k, i) & vbNewLine
                Next
            Next
        Next
        textboxTresPuntoCero.Text = texto
    End Sub
    ''' <summary>
    ''' Writes the first speaker's model as tagged text. The layout is the header tag, "maxSpl" and
    ''' its value, "freqResp" and 31 values, "polars" and 83,731 values, then "Wireframe"/"Lines"
    ''' with a count and 6 coordinates per line, "Triangles" with a count and 9 coordinates per
    ''' triangle, and finally "EndOfFile".
    ''' </summary>
    Private Sub Button49_Click(sender As Object, e As EventArgs) Handles Button49.Click
        Dim objReader As StreamWriter
        Dim modelo As Model
        Dim saveFileDialog1 As SaveFileDialog = New SaveFileDialog()
        Dim i, j, k As Integer

        saveFileDialog1.AddExtension = True
        saveFileDialog1.DefaultExt = "txt"
        ' Cancelling returns before any file is opened.
        If saveFileDialog1.ShowDialog() <> DialogResult.OK Then
            Return
        End If
        modelo = acceso.project.speaker(1).getModel
        ' The Finally block closes the writer even if a write throws, so the file handle is
        ' released on failure.
        objReader = New StreamWriter(saveFileDialog1.OpenFile())
        Try
            objReader.WriteLine("JALMETO_301")
            objReader.WriteLine("maxSpl")
            objReader.WriteLine(modelo.getMaxSpl)
            objReader.WriteLine("freqResp")
            For i = 1 To 31
                objReader.WriteLine(modelo.reduccion_frecuencia(i))
            Next
            objReader.WriteLine("polars")
            For i = 1 To 31
                For j = 0 To 36
                    For k = 0 To 72
                        objReader.WriteLine(modelo.patron(i, j, k))
                    Next
                Next
            Next
            objReader.WriteLine("Wireframe")
            objReader.WriteLine("Lines")
            objReader.WriteLine(modelo.forma.dibujo.numeroDeLineas)
            For i = 1 To modelo.forma.dibujo.numeroDeLineas
                objReader.WriteLine(modelo.forma.dibujo.linea(i).vertice1.x)
                objReader.WriteLine(modelo.forma.dibujo.linea(i).vertice1.y)
                objReader.WriteLine(modelo.forma.dibujo.linea(i).vertice1.z)

                objReader.WriteLine(modelo.forma.dibujo.linea(i).vertice2.x)
                objReader.WriteLine(modelo.forma.dibujo.linea(i).vertice2.y)
                objReader.WriteLine(modelo.forma.dibujo.linea(i).vertice2.z)
            Next
            objReader.WriteLine("Triangles")
            objReader.WriteLine(modelo.forma.dibujo.numeroDeTriangulos)
            For j = 1 To modelo.forma.dibujo.numeroDeTriangulos
                For k = 1 To 3
                    objReader.WriteLine(modelo.forma.dibujo.tr(j).p(k).x)
                    objReader.WriteLine(modelo.forma.dibujo.tr(j).p(k).y)
                    objReader.WriteLine(modelo.forma.dibujo.tr(j).p(k).z)
                Next
            Next
            objReader.WriteLine("EndOfFile")
        Finally
            objReader.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds one getModelByName line per loaded model. The text box is reassigned on every
    ''' iteration, so it ends up holding the full list.
    ''' </summary>
    Private Sub Button51_Click(sender As Object, e As EventArgs) Handles Button51.Click
        Dim nombres As String = ""
        Dim modelo As Model
        Dim i As Integer


        For i = 1 To numero_de_modelos_speaker
            modelo = speakerModel(i)
            nombres = nombres & "getModelByName(" & modelo.getName & ").setPesoKg(" & vbNewLine

            textboxTresPuntoCero.Text = nombres
        Next

    End Sub
    ''' <summary>
    ''' Reads a text file of 4×72 numbers, one per line, and copies them into the first speaker's
    ''' polar table for frequency indexes 1–4.
    ''' </summary>
    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        Dim i, j, k As Integer
        Dim filePath As String
        Dim modelo As Model
        ' Crear un cuadro de diálogo para seleccionar un archivo
        Dim openFileDialog As OpenFileDialog = New OpenFileDialog()
        openFileDialog.Filter = "Archivos de Texto (*.txt)|*.txt|Todos los archivos (*.*)|*.*"
        openFileDialog.FilterIndex = 1

        ' Sized (4, 72), so row 0 and column 72 exist but are never filled by the read loop.
        Dim m(4, 72) As Double

        ' Mostrar el cuadro de diálogo y verificar si el usuario hizo clic en "Abrir"
        If openFileDialog.ShowDialog() = DialogResult.OK Then
            ' Obtener la ruta del archivo seleccionado
            filePath = openFileDialog.FileName

            ' Leer el archivo utilizando StreamReader
            Try
                ' Crear un StreamReader para leer el archivo
                Using reader = New StreamReader(filePath)
                    ' Leer el archivo línea por línea
                    For i = 1 To 4
                        ' Values are read row by row: 72 lines for row 1, then 72 for row 2, and
                        ' so on, each parsed with the current culture.
                        For j = 0 To 71
                            m(i, j) = Double.Parse(reader.ReadLine())
                        Next
                    Next
                End Using
            Catch ex As IOException
                ' En caso de que haya un error al leer el archivo
                Console.WriteLine("Error al leer el archivo: " & ex.Message)
                ' An IOException is logged to the console and the method returns before the model
                ' is modified.
                Return
            End Try
        Else
            ' Cancelling the dialog also leaves the model unchanged.
            Return
        End If
        modelo = acceso.project.speaker(1).modelo
        For i = 1 To 4
            For j = 0 To 36
                For k = 0 To 71
                    ' Each row is copied into all 37 values of the second polar index, so those
                    ' slices become identical for that frequency. Third-index entry 72 keeps its
                    ' previous value.
                    modelo.patron(i, j, k) = m(i, k)
                Next
            Next
        Next
        ' Signals the change after the polar data has been replaced.
        variacion_en_sistema(False)
    End Sub
    ''' <summary>
    ''' Writes the same values as Button48 to a user-chosen file: max SPL, 31 reductions and 83,731
    ''' polar values, one per line, with no tags and no geometry.
    ''' </summary>
    Private Sub Button53_Click(sender As Object, e As EventArgs) Handles Button53.Click
        ' Crear un cuadro de diálogo SaveFileDialog
        Dim saveFileDialog As SaveFileDialog = New SaveFileDialog()
        saveFileDialog.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        saveFileDialog.DefaultExt = "txt"
        saveFileDialog.AddExtension = True

        ' Mostrar el cuadro de diálogo y verificar si el usuario hizo clic en "Guardar"
        If saveFileDialog.ShowDialog() = DialogResult.OK Then
            ' Obtener la ruta del archivo seleccionado
            Dim filePath As String = saveFileDialog.FileName

            ' Escribir en el archivo utilizando StreamWriter
            Using writer As StreamWriter = New StreamWriter(filePath)
                ' The Using block disposes the writer, which flushes and closes the file when the
                ' block exits.
                Dim modelo As Model


                modelo = acceso.project.speaker(1).modelo
                writer.WriteLine(modelo.getMaxSpl)
                For i = 1 To 31
                    writer.WriteLine(modelo.reduccion_frecuencia(i))
                Next

                For i = 1 To 31
                    For j = 0 To 36
                        For k = 0 To 72
                            writer.WriteLine(modelo.patron(i, j, k))
                        Next
                    Next
                Next
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Both a name and a non-zero size in inches are required before the binary save dialog is
    ''' shown.
    ''' </summary>
    Private Sub Button54_Click(sender As Object, e As EventArgs) Handles Button54.Click
        If TextBoxNameObligatorio.Text = "" Then
            MsgBox("obligatorio")
            Return
        End If
        If NumericUpDownInchesObligatorio.Value = 0 Then
            MsgBox("obligatorio")
            Return
        End If
        Drivers.DriverModelBinaryWriter.ShowSaveDialog(acceso.project.speaker(1).getModel, TextBoxNameObligatorio.Text, NumericUpDownInchesObligatorio.Value)
    End Sub
    Private Sub Button55_Click(sender As Object, e As EventArgs) Handles Button55.Click
        ' The model built here is replaced straight away by the dialog's result, and that result
        ' is passed to setModelo as returned.
        Dim modelo As New Model(1)
        modelo = Drivers.DriverModelBinaryWriter.ShowOpenDialog()
        acceso.project.speaker(1).setModelo(modelo)
    End Sub
    Private Sub Button56_Click(sender As Object, e As EventArgs) Handles Button56.Click
        exportaTodosLosModelosPara3001()
    End Sub
    ''' <summary>
    ''' Writes every loaded model to its own file named &lt;name&gt;_3001.txt in the chosen folder.
    ''' The layout matches Button49, plus the model name after the header, a "RadiatorType" section
    ''' after maxSpl, and r, g, b after each triangle's nine coordinates.
    ''' </summary>
    Private Sub exportaTodosLosModelosPara3001()
        Dim folderDialog As New FolderBrowserDialog()
        folderDialog.Description = "Seleccione una carpeta para guardar los archivos de modelos" ' Descripción en el cuadro de diálogo

        If folderDialog.ShowDialog() = DialogResult.OK Then
            Dim selectedFolderPath As String = folderDialog.SelectedPath

            For j = 1 To numero_de_modelos_speaker
                Dim miModelo As Model
                Dim filePathToSave As String
                Dim i, k, l, m, n, o, p As Integer

                miModelo = speakerModel(j)

                ' Construir la ruta completa del archivo
                filePathToSave = Path.Combine(selectedFolderPath, miModelo.getName & "_3001" & ".txt")
                ' StreamWriter with a path creates the file or overwrites an existing one. Using
                ' closes each file before the next model is written.
                Using objReader As New StreamWriter(filePathToSave)

                    objReader.WriteLine("JALMETO_301")

                    objReader.WriteLine(miModelo.getName)

                    objReader.WriteLine("maxSpl")
                    objReader.WriteLine(miModelo.getMaxSpl)
                    objReader.WriteLine("RadiatorType")
                    objReader.WriteLine(miModelo.getTipoRadiador)
                    objReader.WriteLine("freqResp")
                    For i = 1 To 31
                        objReader.WriteLine(miModelo.reduccion_frecuencia(i))
                    Next
                    objReader.WriteLine("polars")
                    For k = 1 To 31
                        For l = 0 To 36
                            For m = 0 To 72
                                objReader.WriteLine(miModelo.patron(k, l, m))
                            Next
                        Next
                    Next
                    objReader.WriteLine("Wireframe")
                    objReader.WriteLine("Lines")
                    objReader.WriteLine(miModelo.forma.dibujo.numeroDeLineas)
                    For n = 1 To miModelo.forma.dibujo.numeroDeLineas
                        objReader.WriteLine(miModelo.forma.dibujo.linea(n).vertice1.x)
                        objReader.WriteLine(miModelo.forma.dibujo.linea(n).vertice1.y)
                        objReader.WriteLine(miModelo.forma.dibujo.linea(n).vertice1.z)

                        objReader.WriteLine(miModelo.forma.dibujo.linea(n).vertice2.x)
                        objReader.WriteLine(miModelo.forma.dibujo.linea(n).vertice2.y)
                        objReader.WriteLine(miModelo.forma.dibujo.linea(n).vertice2.z)
                    Next
                    objReader.WriteLine("Triangles")
                    objReader.WriteLine(miModelo.forma.dibujo.numeroDeTriangulos)
                    For o = 1 To miModelo.forma.dibujo.numeroDeTriangulos
                        For p = 1 To 3
                            objReader.WriteLine(miModelo.forma.dibujo.tr(o).p(p).x)
                            objReader.WriteLine(miModelo.forma.dibujo.tr(o).p(p).y)
                            objReader.WriteLine(miModelo.forma.dibujo.tr(o).p(p).z)
                        Next
                        objReader.WriteLine(miModelo.forma.dibujo.tr(o).r)
                        objReader.WriteLine(miModelo.forma.dibujo.tr(o).g)
                        objReader.WriteLine(miModelo.forma.dibujo.tr(o).b)
                    Next
                    objReader.WriteLine("EndOfFile")
                End Using
            Next
        End If
    End Sub
    ''' <summary>
    ''' Emits one ingresaModeloAlSistema line per loaded model. It uses the same name &amp; "_3001"
    ''' pattern as the file names produced by exportaTodosLosModelosPara3001.
    ''' </summary>
    Private Sub Button57_Click(sender As Object, e As EventArgs) Handles Button57.Click
        Dim i As Integer
        Dim miModelo As Model
        Dim itemString As String

        For i = 1 To numero_de_modelos_speaker
            miModelo = speakerModel(i)
            itemString = itemString & "ingresaModeloAlSistema(Properties.Resources." & miModelo.getName & "_3001);" & vbNewLine

        Next
        textboxTresPuntoCero.Text = itemString

    End Sub

End Class
