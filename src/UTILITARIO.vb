' Windows Forms utility that moves loudspeaker model data between the running program, text boxes
' and text files, one value or statement per line. One group of handlers turns wireframe geometry,
' radiating vertices and polar patterns into assignment-statement text. Others write model data to
' files whose layout is defined entirely by the order of the writes, or paint colour scales into
' PictureBox1. CreadorPatronIdeal builds a synthetic polar pattern from four text fields and
' copies it into Models.speakerModel(1). Pattern arrays are indexed as patron(frequency 1–31,
' plane 0–36, angle 0–72), so a full pattern is 31 × 37 × 73 = 83,731 values.
Partial Public Class UTILITARIO
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents guardaPolares As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents info_7_meas_date As System.Windows.Forms.TextBox
    Friend WithEvents info_6_measurement_by As System.Windows.Forms.TextBox
    Friend WithEvents info_1_clfautor As System.Windows.Forms.TextBox
    Friend WithEvents info_4_website As System.Windows.Forms.TextBox
    Friend WithEvents info_5_manufacturer As System.Windows.Forms.TextBox
    Friend WithEvents info_3_model_name As System.Windows.Forms.TextBox
    Friend WithEvents info_2_model_description As System.Windows.Forms.TextBox
    Friend WithEvents b51 As System.Windows.Forms.TextBox
    Friend WithEvents b49 As System.Windows.Forms.TextBox
    Friend WithEvents elnombre As System.Windows.Forms.TextBox
    Friend WithEvents Button53 As System.Windows.Forms.Button
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents TabPage17 As System.Windows.Forms.TabPage
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents Button55 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNameObligatorio As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDownInchesObligatorio As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button56 As System.Windows.Forms.Button
    Friend WithEvents Button57 As System.Windows.Forms.Button

    Private modelo As Model

    ''' <summary>
    ''' Reads a line-based geometry file: two skipped lines, a count N, then N seven-line records
    ''' that are skipped. One line is shown to the user, then come the face count and, for each
    ''' face, a vertex count, then x, y and z per vertex, then four trailing lines. Val turns any
    ''' non-numeric line into 0, so a bad count makes the matching loop run zero times and shifts
    ''' every later read.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim caja As New Wireframe
        Dim path As System.IO.StreamReader
        Dim ddfd As New System.Windows.Forms.OpenFileDialog
        ' CR LF pair used as the line break in the generated text.
        Dim coma As String = Chr(13) + Chr(10)
        Dim cad As String
        Dim y As Double
        If ddfd.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        path = New System.IO.StreamReader(ddfd.OpenFile)
        Dim numero_de_caras As Integer

        path.ReadLine()
        path.ReadLine()
        numero_de_caras = Val(path.ReadLine())

        Dim i As Integer
        For i = (1) To (numero_de_caras)
            path.ReadLine()
            path.ReadLine()
            path.ReadLine()
            path.ReadLine()
            path.ReadLine()
            path.ReadLine()
            path.ReadLine()
        Next
        ' The ReadLine here consumes one line for display only; the face count is the line after
        ' it.
        MsgBox("dice faces? : " + path.ReadLine)
        caja.numero_de_caras = Val(path.ReadLine())
        MsgBox(caja.numero_de_caras)
        Dim z As Integer
        Dim j As Integer
        For z = 1 To caja.numero_de_caras

            ' Each face needs its own Poligono3d before its vertex count and vertices are set;
            ' faces and vertices are indexed from 1.
            caja.cara(z) = New Poligono3d
            caja.cara(z).numero_de_vertices = Val(path.ReadLine())

            For j = 1 To caja.cara(z).numero_de_vertices
                caja.cara(z).vertice(j).setX(Val(path.ReadLine()))
                caja.cara(z).vertice(j).setY(Val(path.ReadLine()))
                caja.cara(z).vertice(j).setZ(Val(path.ReadLine()))
            Next
            ' These four lines follow each face's vertices, so a face with V vertices spans 1 + 3V
            ' + 4 lines; a quad takes 17.
            path.ReadLine()
            path.ReadLine()
            path.ReadLine()
            path.ReadLine()
        Next

        path.Close()
        path.Dispose()

        Dim x As Double

        ' Swaps x and y of every vertex after loading and leaves z alone, e.g. (1, 2, 3) becomes
        ' (2, 1, 3); the generated text holds the swapped values.
        For z = 1 To caja.numero_de_caras
            For j = 1 To caja.cara(z).numero_de_vertices

                x = caja.cara(z).vertice(j).x
                y = caja.cara(z).vertice(j).y

                caja.cara(z).vertice(j).x = y
                caja.cara(z).vertice(j).y = x

            Next
        Next


        ' Statements here use parentheses and no semicolons, unlike the bracketed,
        ' semicolon-terminated form written by Button2 and Button3.
        cad = "forma.numero_de_caras = " & (caja.numero_de_caras) & coma

        cad = cad + coma + coma
        For z = 1 To caja.numero_de_caras
            cad = cad & "forma.cara(" & z & ").numero_de_vertices = " & (caja.cara(z).numero_de_vertices) & coma
            For j = 1 To caja.cara(z).numero_de_vertices
                cad = cad & "forma.cara(" & z & ").vertice(" & j & ").x = " & (caja.cara(z).vertice(j).x) & coma
                cad = cad & "forma.cara(" & z & ").vertice(" & j & ").y = " & (caja.cara(z).vertice(j).y) & coma
                cad = cad & "forma.cara(" & z & ").vertice(" & j & ").z = " & (caja.cara(z).vertice(j).z) & coma
                cad = cad + coma
            Next
        Next


        TextBox1.Text = cad
    End Sub

    ''' <summary>
    ''' Emits the wireframes of speakerModel 1 to 3 as C-style statements, each model headed by a //
    ''' line with its name, then saves the text to a chosen file. The whole text is built before the
    ''' dialog opens, so cancelling discards it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim caja3 As Wireframe = My.Forms.direct.project.speaker(1).modelo.forma
        Dim coma As String = Chr(13) + Chr(10)
        Dim graba As System.IO.StreamWriter
        Dim cad As String

        For n = 1 To 3
            caja3 = Models.speakerModel(n).forma
            cad = cad & "//   " & Models.speakerModel(n).getName & coma & coma
            cad = cad & "forma.numero_de_caras = " & (caja3.numero_de_caras) & ";" & coma
            cad = cad + coma
            For i = 1 To caja3.numero_de_caras
                cad = cad & "forma.cara[" & i & "].numero_de_vertices = " & (caja3.cara(i).numero_de_vertices) & ";" & coma
                For j = 1 To caja3.cara(i).numero_de_vertices
                    cad = cad & "forma.cara[" & i & "].vertice[" & j & "].x = " & (caja3.cara(i).vertice(j).x) & ";" & coma
                    cad = cad & "forma.cara[" & i & "].vertice[" & j & "].y = " & (caja3.cara(i).vertice(j).y) & ";" & coma
                    cad = cad & "forma.cara[" & i & "].vertice[" & j & "].z = " & (caja3.cara(i).vertice(j).z) & ";" & coma
                    cad = cad + coma
                Next
            Next
            ' Seven line breaks separate one model's block from the next.
            cad = cad + coma + coma + coma + coma + coma + coma + coma
        Next
        Dim guarda As New System.Windows.Forms.SaveFileDialog
        If guarda.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        ' The writer wraps the stream from the dialog, so the file gets exactly the built text.
        graba = New System.IO.StreamWriter(guarda.OpenFile())
        graba.Write(cad)
        graba.Close()
        graba.Dispose()
    End Sub

    ''' <summary>
    ''' Lists the radiating vertex of every model from 1 to numero_de_modelos_speaker as bracketed
    ''' assignments in TextBox2. With a count below 1 the loop does not run and the box ends up
    ''' empty.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim coma As String = Chr(13) + Chr(10)
        Dim cad As String
        For x = 1 To numero_de_modelos_speaker
            cad = cad & "//" & Models.speakerModel(x).getName & coma


            cad = cad & "Models.speakerModel[" & x & "].forma.vertice_radiante.x =" & (Models.speakerModel(x).forma.vertice_radiante.x) & ";" & coma
            cad = cad & "Models.speakerModel[" & x & "].forma.vertice_radiante.y =" & (Models.speakerModel(x).forma.vertice_radiante.y) & ";" & coma
            cad = cad & "Models.speakerModel[" & x & "].forma.vertice_radiante.z =" & (Models.speakerModel(x).forma.vertice_radiante.z) & ";" & coma

            cad = cad + coma + coma
        Next
        TextBox2.Text = cad
    End Sub

    ''' <summary>
    ''' Dumps model 38's pattern for frequencies 1–30 in planes 0 and 18, angles 0–72: 2 × 30 × 73 =
    ''' 4,380 lines in TextBox3. Frequency 31 is not included.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim cad As String
        For frecuencia = 1 To 30
            For angulo = 0 To 72
                cad = cad & "caleb.patron(" & frecuencia & ", 0, " & angulo & ") =" & (Models.speakerModel(38).patron(frecuencia, 0, angulo)) & Chr(13) & Chr(10)
            Next
        Next

        For frecuencia = 1 To 30
            For angulo = 0 To 72
                cad = cad & "caleb.patron(" & frecuencia & ", 18, " & angulo & ") =" & (Models.speakerModel(38).patron(frecuencia, 18, angulo)) & Chr(13) & Chr(10)
            Next
        Next

        TextBox3.Text = cad

    End Sub

    ''' <summary>
    ''' Only sets up and shows the dialog; the file is written in guardaPolares_FileOk, which runs
    ''' only when the user confirms a name.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Show the save file dialog box.
        guardaPolares.Filter = "exporta reductor |*.txt"
        ' Puede utilizar una extensión de archivo diferente, pero debe modificar la propiedad Filter.
        guardaPolares.Title = "exporta reductor"
        guardaPolares.FileName = ""
        guardaPolares.RestoreDirectory = True
        guardaPolares.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes the first speaker's 31 frequency-reduction values, then its 83,731 pattern values,
    ''' one per CR LF line: 83,762 lines in all. The order is frequency outermost, plane 0–36 next
    ''' and angle 0–72 innermost.
    ''' </summary>
    Private Sub guardaPolares_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles guardaPolares.FileOk

        Dim path As New System.IO.StreamWriter(guardaPolares.FileName)
        For i = 1 To 31
            path.Write(My.Forms.direct.project.speaker(1).modelo.reduccion_frecuencia(i) & Chr(13) & Chr(10))
        Next
        For i = 1 To 31
            For j = 0 To 36
                For k = 0 To 72
                    path.Write(My.Forms.direct.project.speaker(1).modelo.patron(i, j, k) & Chr(13) & Chr(10))
                Next
            Next
        Next
        path.Close()

    End Sub

    ''' <summary>
    ''' Gray background with one 1-pixel vertical line per colour-table entry, x = 1 to
    ''' numeroDeColorMaximo from color_spl. Entries past the bitmap width fall outside it and are
    ''' not seen.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim b_width As Integer

        Dim my_bitmap = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim my_grafico As Graphics

        my_grafico = Graphics.FromImage(my_bitmap)
        my_grafico.Clear(Color.Gray)


        Dim my_pen As Pen = New Pen(Color.Red, 1)

        b_width = System.Convert.ToInt32(NumericUpDown1.Value)

        For i As Integer = 1 To numeroDeColorMaximo
            my_pen.Color = color_spl(i)
            my_grafico.DrawLine(my_pen, i, 0, i, PictureBox1.Height)


        Next

        PictureBox1.Image = my_bitmap

    End Sub

    ''' <summary>
    ''' Draws only as many colour columns as the spinner value, capped below numeroDeColorMaximo by
    ''' the strict comparison. A value of 50 with a maximum of 200 draws columns 1–50; a value of
    ''' 300 draws 1–199.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Dim b_width As Integer

        Dim my_bitmap = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim my_grafico As Graphics

        my_grafico = Graphics.FromImage(my_bitmap)
        my_grafico.Clear(Color.Gray)


        Dim my_pen As Pen = New Pen(Color.Red, 1)

        b_width = System.Convert.ToInt32(NumericUpDown1.Value)

        For i As Integer = 1 To b_width
            If i < numeroDeColorMaximo Then
                my_pen.Color = color_spl(i)
                my_grafico.DrawLine(my_pen, i, 0, i, PictureBox1.Height)

            End If
        Next

        ' The new bitmap is assigned before the old image is disposed, so the PictureBox never
        ' shows a disposed image.
        my_pen.Dispose()
        my_grafico.Dispose()
        Dim imagenAnterior As Image = PictureBox1.Image
        PictureBox1.Image = my_bitmap
        If imagenAnterior IsNot Nothing Then imagenAnterior.Dispose()
    End Sub

    ''' <summary>
    ''' Same drawing as Button6, but bounded by numeroDeColorMaximo2 while still reading color_spl.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        Dim b_width As Integer

        Dim my_bitmap = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim my_grafico As Graphics

        my_grafico = Graphics.FromImage(my_bitmap)
        my_grafico.Clear(Color.Gray)


        Dim my_pen As Pen = New Pen(Color.Red, 1)

        b_width = System.Convert.ToInt32(NumericUpDown1.Value)

        For i As Integer = 1 To numeroDeColorMaximo2
            my_pen.Color = color_spl(i)
            my_grafico.DrawLine(my_pen, i, 0, i, PictureBox1.Height)


        Next

        PictureBox1.Image = my_bitmap
    End Sub

    ''' <summary>
    ''' Draws color_spl2 entries 1 to numeroDeColorMaximo2, one column each.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim b_width As Integer

        Dim my_bitmap = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim my_grafico As Graphics

        my_grafico = Graphics.FromImage(my_bitmap)
        my_grafico.Clear(Color.Gray)


        Dim my_pen As Pen = New Pen(Color.Red, 1)

        b_width = System.Convert.ToInt32(NumericUpDown1.Value)

        For i As Integer = 1 To numeroDeColorMaximo2
            my_pen.Color = color_spl2(i)
            my_grafico.DrawLine(my_pen, i, 0, i, PictureBox1.Height)


        Next

        PictureBox1.Image = my_bitmap
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        CreadorPatronIdeal("hola")
    End Sub


    ''' <summary>
    ''' Builds an idealised pattern from the width in TextBox5 and the height in TextBox6. Plane 0
    ''' falls off linearly with angle using the horizontal slope and plane 18 using the vertical
    ''' slope. Planes 1–17 blend the two, planes 19–36 mirror 17–0, and angles 37–72 mirror 35–0.
    ''' The result is copied into Models.speakerModel(1) for all 31 frequencies.
    ''' </summary>
    Public Sub CreadorPatronIdeal(ByVal path As String)
        Dim modelo3a As Model

        Dim ancho, alto As Double
        Dim pendiente As Double

        Dim divisiones As Double
        Dim divisioneshorizontales, divisionesverticales As Double

        Dim pendientehorizontal As Double
        Dim pendientevertical As Double

        ancho = Val(TextBox5.Text)
        alto = Val(TextBox6.Text)
        pendiente = Val(TextBox7.Text)
        divisiones = Val(TextBox8.Text)

        ' Work happens in a fresh Model, so either early exit leaves speakerModel(1) exactly as it
        ' was.
        modelo3a = New Model("example")

        ' Math.Round rounds halves to even, so 12.5 gives 2 and 17.5 gives 4. With an ancho of 90
        ' there are 18 divisions and a slope of -1/3 per angle index, reaching -6 at index 18. Any
        ' ancho below 2.5 rounds to 0, and then nothing is changed.
        divisioneshorizontales = Math.Round(ancho / 5)
        If divisioneshorizontales = 0 Then Exit Sub

        ' Dividing -6 by the division count makes the value reach -6 at the angle index equal to
        ' that count and keep falling past it.
        pendientehorizontal = -6 / divisioneshorizontales

        For n = 1 To 31
            For a = 0 To 36
                ' Only angles 0–36 are set here; 37–72 are filled by the mirror step further down.
                modelo3a.patron(n, 0, a) = pendientehorizontal * a
            Next
        Next


        ' Same rule as the horizontal slope. An alto below 2.5 gives 0 divisions, and then nothing
        ' is changed.
        divisionesverticales = Math.Round(alto / 5)
        If divisionesverticales = 0 Then Exit Sub
        pendientevertical = -6 / divisionesverticales

        For n = 1 To 31
            For a = 0 To 36
                modelo3a.patron(n, 18, a) = pendientevertical * a
            Next
        Next

        ' Plane x takes x/18 of plane 18 and (18 − x)/18 of plane 0. At x = 9 with -2 horizontal
        ' and -4 vertical the result is -3. Angles 37–72 computed here are overwritten by the
        ' angle mirror below.
        For n = 1 To 31
            For x = 1 To 17
                For y = 0 To 72
                    modelo3a.patron(n, x, y) = (modelo3a.patron(n, 18, y) * x + modelo3a.patron(n, 0, y) * (18 - x)) / 18
                Next
            Next
        Next
        ' Plane 18 + x copies plane 18 − x, so plane 20 equals plane 16 and plane 36 equals plane
        ' 0; at x = 0 plane 18 copies itself.
        For n = 1 To 31
            For x = 0 To 18
                For y = 0 To 72
                    modelo3a.patron(n, x + 18, y) = modelo3a.patron(n, 18 - x, y)
                Next
            Next
        Next

        ' Angle 72 − y copies angle y for y 0–36, so angle 50 equals angle 22, angle 72 equals
        ' angle 0, and 36 copies itself.
        For n = 1 To 31
            For x = 0 To 36
                For y = 0 To 36
                    modelo3a.patron(n, x, 72 - y) = modelo3a.patron(n, x, y)
                Next
            Next
        Next

        ' Reached only when both division counts are nonzero; every frequency, plane and angle of
        ' speakerModel(1) is replaced.
        For n = 1 To 31
            For x = 0 To 36
                For y = 0 To 72
                    Models.speakerModel(1).patron(n, x, y) = modelo3a.patron(n, x, y)
                Next
            Next
        Next

    End Sub

    ''' <summary>
    ''' Writes the first speaker's model as a full text file. It holds max SPL, radiator type,
    ''' weight and power rating, then 31 reduction values and 83,731 pattern values. After that come
    ''' a "wireframe" marker line, the radiating vertex, the face count and each face's geometry.
    ''' </summary>
    Private Sub exportaCaja1EnFormatoCompleto()
        Dim midato As System.Windows.Forms.SaveFileDialog
        Dim graba As System.IO.StreamWriter
        Dim modelo As Model
        Dim coma As String = Chr(13) + Chr(10)
        Dim caja As Wireframe

        midato = New System.Windows.Forms.SaveFileDialog
        If midato.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        graba = New System.IO.StreamWriter(midato.OpenFile())

        ' The model comes from getModel on speaker 1 of the direct form's project, not from
        ' Models.speakerModel.
        modelo = My.Forms.direct.project.speaker(1).getModel

        graba.WriteLine(modelo.getMaxSpl)
        graba.WriteLine(modelo.getTipoRadiador)
        graba.WriteLine(modelo.getPesoKg)
        graba.WriteLine(modelo.getPowerRating)


        For frecuencia As Integer = 1 To 31

            graba.WriteLine(modelo.reduccion_frecuencia(frecuencia))

        Next


        For frecuencia As Integer = 1 To 31
            For angulo2 As Integer = 0 To 36
                For angulo As Integer = 0 To 72
                    graba.WriteLine(modelo.patron(frecuencia, angulo2, angulo))
                Next
            Next
        Next

        ' Literal marker line between the pattern data and the geometry.
        graba.WriteLine("wireframe")
        caja = modelo.forma


        graba.WriteLine(caja.vertice_radiante.x)
        graba.WriteLine(caja.vertice_radiante.y)
        graba.WriteLine(caja.vertice_radiante.z)

        graba.WriteLine(caja.numero_de_caras)

        ' Each face is a vertex-count line plus three lines per vertex, with none of the four
        ' trailing lines per face that Button1 expects.
        For z = 1 To caja.numero_de_caras
            graba.WriteLine(caja.cara(z).numero_de_vertices)
            For j = 1 To caja.cara(z).numero_de_vertices
                graba.WriteLine(caja.cara(z).vertice(j).x)
                graba.WriteLine(caja.cara(z).vertice(j).y)
                graba.WriteLine(caja.cara(z).vertice(j).z)
            Next
        Next

        graba.Close()
        graba.Dispose()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        exportaCaja1EnFormatoCompleto()
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    ''' <summary>
    ''' Puts a prefixed model name into info_3_model_name and the sensitivity into SWeb, then writes
    ''' a pattern file. The file holds 1 and 31, the 83,731 pattern values, "True", the sensitivity,
    ''' "True", 31 zeros, the 31 reduction values, and the seven info fields in order 1–7.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        info_3_model_name.Text = "Northwind Acoustics " & My.Forms.direct.project.speaker(1).modelo.getName()
        Dim loquetoyapuse As Model
        loquetoyapuse = My.Forms.direct.project.speaker(1).modelo
        SWeb.Text = loquetoyapuse.getSensibilidad()

        Dim midato As System.Windows.Forms.SaveFileDialog
        Dim graba As System.IO.StreamWriter
        midato = New System.Windows.Forms.SaveFileDialog
        ' On cancel the two text fields have already been changed.
        If midato.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        graba = New System.IO.StreamWriter(midato.OpenFile())

        graba.WriteLine(1)
        graba.WriteLine(31)
        For frecuencia As Integer = 1 To 31
            For angulo2 As Integer = 0 To 36
                For angulo As Integer = 0 To 72
                    graba.Write(My.Forms.direct.project.speaker(1).modelo.patron(frecuencia, angulo2, angulo) & Chr(13) & Chr(10))
                Next
            Next
        Next
        ' The sensitivity line sits between two literal "True" lines.
        graba.WriteLine("True")
        graba.WriteLine(My.Forms.direct.project.speaker(1).modelo.getSensibilidad)
        graba.WriteLine("True")
        ' Thirty-one zero lines come before the reduction values, so both blocks are 31 lines
        ' long.
        For frecuencia As Integer = 1 To 31
            graba.WriteLine(0)
        Next
        For frecuencia As Integer = 1 To 31
            graba.WriteLine(My.Forms.direct.project.speaker(1).modelo.reduccion_frecuencia(frecuencia))
        Next


        ' info_3_model_name was set at the top of this handler, so the file carries the prefixed
        ' name.
        graba.WriteLine(info_1_clfautor.Text)
        graba.WriteLine(info_2_model_description.Text)
        graba.WriteLine(info_3_model_name.Text)
        graba.WriteLine(info_4_website.Text)
        graba.WriteLine(info_5_manufacturer.Text)
        graba.WriteLine(info_6_measurement_by.Text)
        graba.WriteLine(info_7_meas_date.Text)
        graba.Close()

    End Sub

    ''' <summary>
    ''' Shows the name, sensitivity and impedance of acceso's first speaker model before running
    ''' exportaCaja1PolarPrueba3.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        elnombre.Text = acceso.project.speaker(1).modelo.getName()
        b49.Text = acceso.project.speaker(1).modelo.getSensibilidad()
        b51.Text = acceso.project.speaker(1).modelo.getImpedancia()
        exportaCaja1PolarPrueba3()
    End Sub

End Class
