' Writes the directivity data of the model held by project.speaker(1) to text files chosen through
' save dialogs, and builds text lines of max-SPL calls in TextBox1. The polar exports loop over
' ISO band indices from Constantes.get_numero_de_frecuencia_iso, writing modelo.patron values as
' tab-separated grids under a <BAND> line for each band. The fuller variants start with
' label/value header rows taken from form text boxes and end with cabinet edge lines and a
' <CLF2END> marker. Other handlers dump max SPL, per-band reduction and one slice of the pattern,
' or the SPL colour table. Button17 and NumericUpDown3 together read and set the model's max SPL,
' and each change is reported to Manejador.variacion_en_sistema.
Imports System.Math

Partial Public Class UTILITARIO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes TextBox9's text as a heading, then a &lt;BAND&gt; line and 72 rows of 37 patron
    ''' values for each band from 50 Hz to 16 kHz, then TextBox10's text.
    ''' </summary>
    Private Sub exportaCaja1PolarPrueba1()

        Dim modelo As Model
        modelo = project.speaker(1).getModel()

        Dim inicio, final As Integer
        Dim informacion(31, 75, 75) As Double

        ' inicio and final are band indices, not hertz, and the band loop includes both ends.
        inicio = Constantes.get_numero_de_frecuencia_iso(50)
        final = Constantes.get_numero_de_frecuencia_iso(16000)

        Dim savefile1 As New SaveFileDialog()
        If savefile1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        ' OpenFile creates or truncates the chosen file, and the writer keeps its text in a buffer
        ' until Close.
        Dim _stream As New System.IO.StreamWriter(savefile1.OpenFile)

        _stream.Write(TextBox9.Text & vbCrLf)
        Dim f As Integer
        For f = inicio To final
            _stream.Write("<BAND>" & vbTab & Constantes.get_frecuencia_iso(f) & vbCrLf)
            Dim vertical, horizontal As Integer
            ' First block: vertical 18 down to 0 with horizontal 0 to 36, which gives 19 rows.
            ' Every value, including the last in a row, is followed by a tab.
            vertical = 18
            Do While True
                horizontal = 0
                Do While True
                    _stream.Write(CStr(modelo.patron(f, vertical, horizontal)) & vbTab)
                    horizontal = horizontal + 1
                    If horizontal > 36 Then
                        Exit Do
                    End If
                Loop
                _stream.Write(vbCrLf)
                vertical = vertical - 1
                If vertical < 0 Then
                    Exit Do
                End If
            Loop

            ' Second block: vertical 35 down to 1 with horizontal running backward from 72 to 36.
            ' Each row still holds 37 values (72 - 36 + 1), but in reverse horizontal order, over
            ' 35 rows.
            vertical = 35
            Do While True
                horizontal = 72
                Do While True
                    _stream.Write(CStr(modelo.patron(f, vertical, horizontal)) & vbTab)
                    horizontal = horizontal - 1
                    If horizontal < 36 Then
                        Exit Do
                    End If
                Loop
                _stream.Write(vbCrLf)
                vertical = vertical - 1
                If vertical < 1 Then
                    Exit Do
                End If
            Loop

            ' Third block: vertical 36 down to 19 with horizontal 0 to 36 again, 18 rows, so each
            ' band totals 19 + 35 + 18 = 72 rows.
            vertical = 36
            Do While True
                horizontal = 0
                Do While True
                    _stream.Write(CStr(modelo.patron(f, vertical, horizontal)) & vbTab)
                    horizontal = horizontal + 1
                    If horizontal > 36 Then
                        Exit Do
                    End If
                Loop
                _stream.Write(vbCrLf)
                vertical = vertical - 1
                If vertical < 19 Then
                    Exit Do
                End If
            Loop

        Next f

        ' The trailer is written with no line break after it, so the file ends on this text.
        _stream.Write(Me.TextBox10.Text)

        _stream.Close()

    End Sub

    ''' <summary>
    ''' Builds a file of a title, label/value header rows, per-band value rows, the 72-row pattern
    ''' grid for each band, the cabinet edges traced from each face's vertices, and a closing
    ''' &lt;CLF2END&gt; marker.
    ''' </summary>
    Private Sub exportaCaja1PolarPrueba2_deprecated()


        Dim modelo As Model
        modelo = project.speaker(1).getModel()

        Dim inicio, final As Integer
        Dim informacion(31, 75, 75) As Double

        inicio = Constantes.get_numero_de_frecuencia_iso(50)
        final = Constantes.get_numero_de_frecuencia_iso(16000)

        Dim savefile1 As New SaveFileDialog()

        savefile1.ShowDialog()

        Dim _stream As New System.IO.StreamWriter(savefile1.OpenFile)

        _stream.Write(Me.TextBox11.Text & vbCrLf)
        _stream.Write(Me.TextBox12.Text & vbTab & Me.TextBox31.Text & vbCrLf)

        ' This is the only header row whose value comes from the model rather than from a text
        ' box.
        _stream.Write(Me.TextBox13.Text & vbTab & modelo.getName & vbCrLf)
        _stream.Write(Me.TextBox50.Text & vbTab & Me.TextBox49.Text & vbCrLf)
        _stream.Write(Me.TextBox14.Text & vbTab & Me.TextBox33.Text & vbCrLf)
        _stream.Write(Me.TextBox15.Text & vbTab & Me.TextBox34.Text & vbCrLf)
        _stream.Write(Me.TextBox16.Text & vbTab & Me.TextBox35.Text & vbCrLf)
        _stream.Write(Me.TextBox17.Text & vbTab & Me.TextBox36.Text & vbCrLf)
        _stream.Write(Me.TextBox18.Text & vbTab & Me.TextBox37.Text & vbCrLf)
        _stream.Write(Me.TextBox19.Text & vbTab & Me.TextBox38.Text & vbCrLf)
        _stream.Write(Me.TextBox20.Text & vbTab & Me.TextBox39.Text & vbCrLf)
        _stream.Write(Me.TextBox21.Text & vbTab & Me.TextBox40.Text & vbCrLf)
        _stream.Write(Me.TextBox22.Text & vbTab & Me.TextBox41.Text & vbCrLf)
        _stream.Write(Me.TextBox23.Text & vbTab & Me.TextBox42.Text & vbCrLf)
        _stream.Write(Me.TextBox24.Text & vbTab & Me.TextBox43.Text & vbCrLf)
        _stream.Write(Me.TextBox25.Text & vbTab & Me.TextBox44.Text & vbCrLf)
        _stream.Write(Me.TextBox26.Text & vbTab & Me.TextBox45.Text & vbCrLf)
        _stream.Write(Me.TextBox27.Text & vbTab & Me.TextBox46.Text & vbCrLf)

        _stream.Write(Me.TextBox28.Text & vbTab)

        Dim tbc As Double
        ' Val reads the leading number of the text and gives 0 when there is none. The same value
        ' is repeated once per band, so this row has one column for each band index.
        tbc = Val(TextBox47.Text)
        Dim f As Integer
        For f = inicio To final
            _stream.Write(CStr(tbc) & vbTab)
        Next f
        _stream.Write(vbCrLf)

        _stream.Write(Me.TextBox29.Text & vbTab & Me.TextBox48.Text & vbCrLf)

        _stream.Write(Me.a30.Text & vbTab)

        Dim sum As Double
        sum = Val(b49.Text)
        Dim tf As Double
        For f = inicio To final
            ' Each band value is the base from b49 plus the model's reduction for that band, kept
            ' to one decimal. For example, 90 + (-3.14) = 86.86, then Round(868.6) = 869 gives
            ' 86.9.
            tf = sum + modelo.reduccion_frecuencia(f)
            tf = Round(tf * 10) / 10
            _stream.Write(CStr(tf) & vbTab)
        Next f
        _stream.Write(vbCrLf)

        _stream.Write(Me.a31.Text & vbTab & Me.b50.Text & vbCrLf)
        _stream.Write(Me.a32.Text & vbTab)

        Dim ts, tf3rray As Double
        ts = Val(b51.Text)

        For f = inicio To final
            _stream.Write(CStr(ts) & vbTab)
        Next f
        _stream.Write(vbCrLf)

        _stream.Write(Me.a33.Text & vbTab & Me.b52.Text & vbCrLf)

        Dim tp As Double
        ' Turns the decibel gap between max SPL and the b49 base into a power ratio. For example,
        ' a max of 120 and a base of 90 give 10^(30/10) = 1000.
        tp = Pow(10, (modelo.getMaxSpl() - sum) / 10)
        tp = Round(tp)
        _stream.Write(Me.a34.Text & vbTab & Me.TextBox51.Text & vbTab & CStr(tp) & vbTab & Me.b53.Text & vbCrLf)


        ' The message box is modal, so the export waits here, with the file still open, until it
        ' is dismissed.
        MsgBox("max: " & modelo.getMaxSpl)

        _stream.Write(Me.a35.Text & vbTab & Me.b54.Text & vbCrLf)
        _stream.Write(Me.a36.Text & vbTab)
        Dim octava As Integer
        For octava = 2 To 31
        Next octava
        ' Nothing is written between the a36 label and this line break, so that row holds only its
        ' label.
        _stream.Write(vbCrLf)

        _stream.Write(Me.a37.Text & vbTab & Me.b56.Text & vbCrLf)
        _stream.Write(Me.a38.Text & vbTab & Me.b57.Text & vbCrLf)
        _stream.Write(Me.a39.Text & vbTab & Me.b58.Text & vbCrLf)
        _stream.Write(Me.a40.Text & vbTab & Me.b59.Text & vbCrLf)

        Dim vertical, horizontal, rango As Integer


        For f = inicio To final
            _stream.Write("<BAND>" & vbTab & Constantes.get_frecuencia_iso(f) & vbCrLf)

            ' Same three-block, 72-row layout as in exportaCaja1PolarPrueba1, one grid for each
            ' band.
            vertical = 18
            Do While True
                horizontal = 0
                Do While True
                    _stream.Write(CStr(modelo.patron(f, vertical, horizontal)) & vbTab)
                    horizontal = horizontal + 1
                    If horizontal > 36 Then
                        Exit Do
                    End If
                Loop
                _stream.Write(vbCrLf)
                vertical = vertical - 1
                If vertical < 0 Then
                    Exit Do
                End If
            Loop

            vertical = 35
            Do While True
                horizontal = 72
                Do While True
                    _stream.Write(CStr(modelo.patron(f, vertical, horizontal)) & vbTab)
                    horizontal = horizontal - 1
                    If horizontal < 36 Then
                        Exit Do
                    End If
                Loop
                _stream.Write(vbCrLf)
                vertical = vertical - 1
                If vertical < 1 Then
                    Exit Do
                End If
            Loop

            vertical = 36
            Do While True
                horizontal = 0
                Do While True
                    _stream.Write(CStr(modelo.patron(f, vertical, horizontal)) & vbTab)
                    horizontal = horizontal + 1
                    If horizontal > 36 Then
                        Exit Do
                    End If
                Loop
                _stream.Write(vbCrLf)
                vertical = vertical - 1
                If vertical < 19 Then
                    Exit Do
                End If
            Loop

        Next f

        ' A closed face with n vertices has n edges, so the edge count is the total number of
        ' vertices over all faces.
        Dim numero_de_lineas_dibujo As Integer
        Dim i, j As Integer
        numero_de_lineas_dibujo = 0
        For i = 1 To modelo.forma.numero_de_caras
            For j = 1 To modelo.forma.cara(i).numero_de_vertices
                numero_de_lineas_dibujo = numero_de_lineas_dibujo + 1
            Next j
        Next i

        _stream.Write("<CABINET-SYSTEM>" & vbTab & "<on-axis> " & vbTab & "<+x>" & vbTab & _
                      "<up>" & vbTab & "<+z>" & vbCrLf)
        _stream.Write("<CABINET> " & vbTab & "<EDGES>" & vbTab & CStr(numero_de_lineas_dibujo) & vbTab & "<ORIGIN>" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & vbCrLf)
        For i = 1 To modelo.forma.numero_de_caras
            ' Writes one edge for each pair of consecutive vertices, as both endpoints' x, y, z
            ' followed by a black <RGB> 0 0 0.
            For j = 1 To modelo.forma.cara(i).numero_de_vertices - 1
                _stream.Write(modelo.forma.cara(i).vertice(j).x & vbTab)
                _stream.Write(modelo.forma.cara(i).vertice(j).y & vbTab)
                _stream.Write(modelo.forma.cara(i).vertice(j).z & vbTab)

                _stream.Write(modelo.forma.cara(i).vertice(j + 1).x & vbTab)
                _stream.Write(modelo.forma.cara(i).vertice(j + 1).y & vbTab)
                _stream.Write(modelo.forma.cara(i).vertice(j + 1).z & vbTab)
                _stream.Write("<RGB>" & vbTab)
                _stream.Write("0" & vbTab)
                _stream.Write("0" & vbTab)
                _stream.Write("0" & vbTab)
                _stream.Write(vbCrLf)
            Next j

            ' Closing edge from the last vertex back to the first. A four-vertex face gives three
            ' edges from the loop above plus this one, matching the count written in the <CABINET>
            ' line.
            _stream.Write(modelo.forma.cara(i).vertice(modelo.forma.cara(i).numero_de_vertices).x & vbTab)
            _stream.Write(modelo.forma.cara(i).vertice(modelo.forma.cara(i).numero_de_vertices).y & vbTab)
            _stream.Write(modelo.forma.cara(i).vertice(modelo.forma.cara(i).numero_de_vertices).z & vbTab)

            _stream.Write(modelo.forma.cara(i).vertice(1).x & vbTab)
            _stream.Write(modelo.forma.cara(i).vertice(1).y & vbTab)
            _stream.Write(modelo.forma.cara(i).vertice(1).z & vbTab)
            _stream.Write("<RGB>" & vbTab)
            _stream.Write("0" & vbTab)
            _stream.Write("0" & vbTab)
            _stream.Write("0" & vbTab)
            _stream.Write(vbCrLf)

        Next i
        ' The end marker has no line break after it, and Close flushes everything written so far.
        _stream.Write("<CLF2END>")
        _stream.Close()

    End Sub

    ''' <summary>
    ''' Writes the same file layout as exportaCaja1PolarPrueba2, with three differences. Band values
    ''' are clamped to be positive, the power column comes from TextBox52, and cabinet edges are
    ''' read from the prebuilt line list in forma.dibujo.
    ''' </summary>
    Private Sub exportaCaja1PolarPrueba3()


        Dim modelo As Model
        modelo = project.speaker(1).getModel()

        Dim inicio, final As Integer
        Dim informacion(31, 75, 75) As Double

        inicio = Constantes.get_numero_de_frecuencia_iso(50)
        final = Constantes.get_numero_de_frecuencia_iso(16000)

        Dim savefile1 As New SaveFileDialog()

        ' Cancelling returns before OpenFile is called, so no file is created or truncated.
        If savefile1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        Dim _stream As New System.IO.StreamWriter(savefile1.OpenFile)

        _stream.Write(Me.TextBox11.Text & vbCrLf)
        _stream.Write(Me.TextBox12.Text & vbTab & Me.TextBox31.Text & vbCrLf)

        _stream.Write(Me.TextBox13.Text & vbTab & modelo.getName & vbCrLf)
        _stream.Write(Me.TextBox50.Text & vbTab & Me.TextBox49.Text & vbCrLf)
        _stream.Write(Me.TextBox14.Text & vbTab & Me.TextBox33.Text & vbCrLf)
        _stream.Write(Me.TextBox15.Text & vbTab & Me.TextBox34.Text & vbCrLf)
        _stream.Write(Me.TextBox16.Text & vbTab & Me.TextBox35.Text & vbCrLf)
        _stream.Write(Me.TextBox17.Text & vbTab & Me.TextBox36.Text & vbCrLf)
        _stream.Write(Me.TextBox18.Text & vbTab & Me.TextBox37.Text & vbCrLf)
        _stream.Write(Me.TextBox19.Text & vbTab & Me.TextBox38.Text & vbCrLf)
        _stream.Write(Me.TextBox20.Text & vbTab & Me.TextBox39.Text & vbCrLf)
        _stream.Write(Me.TextBox21.Text & vbTab & Me.TextBox40.Text & vbCrLf)
        _stream.Write(Me.TextBox22.Text & vbTab & Me.TextBox41.Text & vbCrLf)
        _stream.Write(Me.TextBox23.Text & vbTab & Me.TextBox42.Text & vbCrLf)
        _stream.Write(Me.TextBox24.Text & vbTab & Me.TextBox43.Text & vbCrLf)
        _stream.Write(Me.TextBox25.Text & vbTab & Me.TextBox44.Text & vbCrLf)
        _stream.Write(Me.TextBox26.Text & vbTab & Me.TextBox45.Text & vbCrLf)
        _stream.Write(Me.TextBox27.Text & vbTab & Me.TextBox46.Text & vbCrLf)

        _stream.Write(Me.TextBox28.Text & vbTab)

        Dim tbc As Double
        tbc = Val(TextBox47.Text)
        Dim f As Integer
        For f = inicio To final
            _stream.Write(CStr(tbc) & vbTab)
        Next f
        _stream.Write(vbCrLf)

        _stream.Write(Me.TextBox29.Text & vbTab & Me.TextBox48.Text & vbCrLf)

        _stream.Write(Me.a30.Text & vbTab)

        Dim sum As Double
        sum = Val(b49.Text)
        Dim tf As Double
        For f = inicio To final
            tf = sum + modelo.reduccion_frecuencia(f)
            ' Any sum at or below zero becomes 1 before rounding. For example, a base of 2 with a
            ' reduction of -5 gives -3, which is written as 1.
            If tf <= 0 Then
                tf = 1
            End If
            tf = Round(tf * 10) / 10
            _stream.Write(CStr(tf) & vbTab)
        Next f
        _stream.Write(vbCrLf)

        _stream.Write(Me.a31.Text & vbTab & Me.b50.Text & vbCrLf)
        _stream.Write(Me.a32.Text & vbTab)

        Dim ts, tf3rray As Double
        ts = Val(b51.Text)

        For f = inicio To final
            _stream.Write(CStr(ts) & vbTab)
        Next f
        _stream.Write(vbCrLf)

        _stream.Write(Me.a33.Text & vbTab & Me.b52.Text & vbCrLf)

        Dim tp As Double
        tp = Pow(10, (modelo.getMaxSpl() - sum) / 10)
        tp = Round(tp)
        tp = modelo.getPowerRating()
        ' This assignment comes last, so the power column carries Val of TextBox52 (0 if it is not
        ' numeric).
        tp = Val(TextBox52.Text)
        _stream.Write(Me.a34.Text & vbTab & Me.TextBox51.Text & vbTab & CStr(tp) & vbTab & Me.b53.Text & vbCrLf)


        MsgBox("max: " & modelo.getMaxSpl)

        _stream.Write(Me.a35.Text & vbTab & Me.b54.Text & vbCrLf)
        _stream.Write(Me.a36.Text & vbTab)
        Dim octava As Integer
        For octava = 2 To 31
        Next octava
        _stream.Write(vbCrLf)

        _stream.Write(Me.a37.Text & vbTab & Me.b56.Text & vbCrLf)
        _stream.Write(Me.a38.Text & vbTab & Me.b57.Text & vbCrLf)
        _stream.Write(Me.a39.Text & vbTab & Me.b58.Text & vbCrLf)
        _stream.Write(Me.a40.Text & vbTab & Me.b59.Text & vbCrLf)

        Dim vertical, horizontal, rango As Integer
        For f = inicio To final
            _stream.Write("<BAND>" & vbTab & Constantes.get_frecuencia_iso(f) & vbCrLf)

            vertical = 18
            Do While True
                horizontal = 0
                Do While True
                    _stream.Write(CStr(modelo.patron(f, vertical, horizontal)) & vbTab)
                    horizontal = horizontal + 1
                    If horizontal > 36 Then
                        Exit Do
                    End If
                Loop
                _stream.Write(vbCrLf)
                vertical = vertical - 1
                If vertical < 0 Then
                    Exit Do
                End If
            Loop

            vertical = 35
            Do While True
                horizontal = 72
                Do While True
                    _stream.Write(CStr(modelo.patron(f, vertical, horizontal)) & vbTab)
                    horizontal = horizontal - 1
                    If horizontal < 36 Then
                        Exit Do
                    End If
                Loop
                _stream.Write(vbCrLf)
                vertical = vertical - 1
                If vertical < 1 Then
                    Exit Do
                End If
            Loop

            vertical = 36
            Do While True
                horizontal = 0
                Do While True
                    _stream.Write(CStr(modelo.patron(f, vertical, horizontal)) & vbTab)
                    horizontal = horizontal + 1
                    If horizontal > 36 Then
                        Exit Do
                    End If
                Loop
                _stream.Write(vbCrLf)
                vertical = vertical - 1
                If vertical < 19 Then
                    Exit Do
                End If
            Loop

        Next f


        Dim numero_de_lineas_dibujo As Integer
        Dim i, j As Integer
        numero_de_lineas_dibujo = 0
        ' The edge count is taken straight from the drawing's line list, so it always equals the
        ' number of lines written below.
        numero_de_lineas_dibujo = modelo.forma.dibujo.numeroDeLineas

        _stream.Write("<CABINET-SYSTEM>" & vbTab & "<on-axis> " & vbTab & "<+x>" & vbTab & _
                      "<up>" & vbTab & "<+z>" & vbCrLf)
        _stream.Write("<CABINET> " & vbTab & "<EDGES>" & vbTab & CStr(numero_de_lineas_dibujo) & vbTab & "<ORIGIN>" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & vbCrLf)
        ' Each drawing line supplies both of its endpoints directly, so there is no closing-edge
        ' step as in the face-based export.
        For j = 1 To modelo.forma.dibujo.numeroDeLineas

            _stream.Write(modelo.forma.dibujo.linea(j).vertice1.x & vbTab)
            _stream.Write(modelo.forma.dibujo.linea(j).vertice1.y & vbTab)
            _stream.Write(modelo.forma.dibujo.linea(j).vertice1.z & vbTab)

            _stream.Write(modelo.forma.dibujo.linea(j).vertice2.x & vbTab)
            _stream.Write(modelo.forma.dibujo.linea(j).vertice2.y & vbTab)
            _stream.Write(modelo.forma.dibujo.linea(j).vertice2.z & vbTab)
            _stream.Write("<RGB>" & vbTab)
            _stream.Write("0" & vbTab)
            _stream.Write("0" & vbTab)
            _stream.Write("0" & vbTab)
            _stream.Write(vbCrLf)

        Next j


        _stream.Write("<CLF2END>")
        _stream.Close()

    End Sub

    ''' <summary>
    ''' Exports the pattern grid, one block for each band, through exportaPatronParaGll.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Button12.Click
        Me.exportaPatronParaGll()
    End Sub


    ''' <summary>
    ''' Writes one "Frequency:" line and a grid for each band from 100 Hz to 16 kHz, with no header.
    ''' Rows step the horizontal index and columns step the vertical index.
    ''' </summary>
    Private Sub exportaPatronParaGll()


        Dim modelo As Model
        modelo = project.speaker(1).getModel()

        Dim inicio, final As Integer
        Dim informacion(31, 75, 75) As Double

        inicio = Constantes.get_numero_de_frecuencia_iso(50)
        final = Constantes.get_numero_de_frecuencia_iso(16000)

        Dim savefile1 As New SaveFileDialog()

        Dim vertical(37) As Double
        Dim horizontal(19) As Double

        If savefile1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim _stream As New System.IO.StreamWriter(savefile1.OpenFile)


        Dim tpf As Integer
        Dim dBs As Double
        For tpf = Constantes.get_numero_de_frecuencia_iso(100) To Constantes.get_numero_de_frecuencia_iso(16000)
            _stream.Write("Frequency: " & Constantes.get_frecuencia_iso(tpf) & vbCrLf)
            Dim thorizontal, tvertical As Integer

            thorizontal = 0
            Do While True
                tvertical = 0
                Do While True
                    dBs = modelo.patron(tpf, tvertical, thorizontal)
                    ' Keeps one decimal. For example, -3.456 gives Round(-34.56) = -35, which is
                    ' written as -3.5. Math.Round rounds exact halves to even, so 2.25 gives 22
                    ' and is written as 2.2.
                    dBs = Round(dBs * 10) / 10
                    _stream.Write(CStr(dBs) & vbTab)
                    tvertical = tvertical + 1
                    If tvertical > 18 Then
                        Exit Do
                    End If
                Loop
                _stream.Write(vbCrLf)
                thorizontal = thorizontal + 1
                ' Horizontal runs from 0 to 37 and vertical from 0 to 18, so each band has 38 rows
                ' of 19 values.
                If thorizontal > 37 Then
                    Exit Do
                End If
            Loop
        Next tpf

        _stream.Close()
    End Sub

    ''' <summary>
    ''' Writes a single-column file: the max SPL, then the reduction for band indices 1 to 31, then
    ''' patron at vertical index 18 for horizontal 0 to 72 in every band. That is 1 + 31 + 31 * 73 =
    ''' 2295 lines.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Button13.Click
        Dim modelo As Model
        modelo = project.speaker(1).getModel()

        Dim inicio, final As Integer
        Dim informacion(31, 72) As Double

        inicio = Constantes.get_numero_de_frecuencia_iso(20)
        final = Constantes.get_numero_de_frecuencia_iso(20000)

        Dim savefile1 As New SaveFileDialog()

        If savefile1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        Dim _stream As New System.IO.StreamWriter(savefile1.OpenFile)

        _stream.Write(modelo.getMaxSpl & vbCrLf)

        Dim tpf As Integer
        For tpf = 1 To 31
            _stream.Write(modelo.reduccion_frecuencia(tpf) & vbCrLf)
        Next tpf

        Dim thorizontal, tvertical As Integer
        ' The loop variable is passed as the band index, the first argument of patron, while the
        ' vertical index stays at 18.
        For tvertical = 1 To 31
            For thorizontal = 0 To 72
                _stream.Write(modelo.patron(tvertical, 18, thorizontal) & vbCrLf)
            Next thorizontal
        Next tvertical

        _stream.Close()
    End Sub


    ''' <summary>
    ''' Saves the SPL colour table as the highest colour index on the first line, followed by R, G
    ''' and B on separate lines for each entry.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Button14.Click
        Dim savefile1 As New SaveFileDialog()

        If savefile1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        Dim _stream As New System.IO.StreamWriter(savefile1.OpenFile)

        _stream.WriteLine(Colores_de_spl.numeroDeColorMaximo2)

        Dim i As Integer

        ' Indices run from 0 to numeroDeColorMaximo2 inclusive, so a maximum of 9 writes 10
        ' colours, or 1 + 30 lines.
        For i = 0 To Colores_de_spl.numeroDeColorMaximo2
            _stream.WriteLine(Colores_de_spl.color_spl2(i).R)
            _stream.WriteLine(Colores_de_spl.color_spl2(i).G)
            _stream.WriteLine(Colores_de_spl.color_spl2(i).B)
        Next i

        _stream.Close()
    End Sub
    Private Sub UTILITARIO_Load(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles MyBase.Load

        ' Shows the weight in kilograms of the model of speaker 1, rounded to a whole number, in
        ' TextBox38.
        Me.TextBox38.Text = CStr(Math.Round(acceso.project.speaker(1).modelo.getPesoKg()))

        Dim tamployer_house As String
        tamployer_house = "hola"

        ' modelo is not declared in this method, so the new model goes to a member outside it. The
        ' local modelo variables in the other methods of this file hide that member.
        modelo = New Model(tamployer_house)

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Button15.Click
        Dim i As Integer
        Dim cadena As String
        ' Lists the name of every model from 1 to numero_de_modelos_speaker, one per line. cadena
        ' starts as Nothing, which concatenation treats as empty text.
        For i = 1 To numero_de_modelos_speaker
            cadena = cadena & Models.speakerModel(i).getName & vbCrLf
        Next i

        Me.TextBox1.Text = cadena
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Button16.Click
        Dim i As Integer
        Dim cadena As String
        For i = 1 To numero_de_modelos_speaker
            ' Builds source-code text without running it. Model 2 named X gives the line
            ' Models.speakerModel(2).setMaxSpl(speakerModel(2).get_max_spl - 1)   'X
            cadena = cadena & "Models.speakerModel(" & CStr(i) & ").setMaxSpl(speakerModel(" & CStr(i) & ").get_max_spl - 1)" & "   '" & Models.speakerModel(i).getName & vbCrLf
        Next i

        Me.TextBox1.Text = cadena
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Button17.Click
        ' Setting Value raises NumericUpDown3_ValueChanged when the value changes, which writes it
        ' back to the model. A value outside the control's Minimum/Maximum throws.
        Me.NumericUpDown3.Value = project.speaker(1).getModel.getMaxSpl
    End Sub

    Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles NumericUpDown3.ValueChanged
        ' sender.value is resolved by late binding, so this handler depends on its sender having a
        ' Value member. After each change the system is notified through
        ' variacion_en_sistema(False).
        project.speaker(1).getModel.setMaxSpl(sender.value)
        Manejador.variacion_en_sistema(False)
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Button18.Click
        Dim modelo As Model
        modelo = project.speaker(1).getModel()
        Dim cadena As String
        cadena = Me.TextBox1.Text
        cadena = Me.TextBox1.Text & vbCrLf

        ' Appends one line to the existing text. Existing text A, model X and a value of 97 give
        ' A, a line break, and getModelByName("X").setMaxSpl(97).
        cadena = cadena & "getModelByName(" & Chr(34) & modelo.getName & Chr(34) & ").setMaxSpl(" & NumericUpDown3.Value & ")"

        Me.TextBox1.Text = cadena
    End Sub


    Private Sub Button19_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Button19.Click

        Dim i As Integer
        Dim cadena As String

        For i = 1 To numero_de_modelos_speaker
            ' Produces one statement for each model with its current max SPL. Model X at 98 gives
            ' Models.getModelByName("X").setMaxSpl(98);
            cadena = cadena & "Models.getModelByName(" & Chr(34) & Models.speakerModel(i).getName & Chr(34) & ").setMaxSpl(" & Models.speakerModel(i).getMaxSpl & ");" & vbCrLf
        Next i

        Me.TextBox1.Text = cadena
    End Sub

End Class
