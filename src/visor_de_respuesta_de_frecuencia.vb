' Plots, in a docked PictureBox, the level each enabled mic receives from every authorized speaker
' against frequency, and lets the mouse zoom, pan and read levels at a point. At each pixel
' column, vision turns the column into a frequency and each speaker's amplitude and phase are
' summed as a phasor, giving a decibel value that vision maps back to a canvas row.
' dibuja_respuesta renders into a new bitmap, puts the grid and axis labels over the curves, then
' swaps it in. recibe_inicializacion must run before recibe_labels and before any redraw or mouse
' event, because all of them dereference project.
Option Explicit On
Imports System.Math
Imports System.Drawing.Drawing2D
Public Class visor_de_respuesta_de_frecuencia
    Inherits PictureBox
    Public vision As Parametros_de_visualizacion_de_RF
    Dim project As Projecto

    ''' <summary>
    ''' Indices 1 to 10 match mic numbers 1 to 10; index 0 stays unused.
    ''' </summary>
    Private labels(10) As Label

    Private label_frecuencia As Label

    Sub New()
        ' Width and Height here are construction-time values; dibuja_respuesta overwrites the
        ' canvas size from the control before every render.
        vision = New Parametros_de_visualizacion_de_RF(Me.Width, Me.Height, 20, 16000, 80, 50)

        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Dock = System.Windows.Forms.DockStyle.Fill

    End Sub

    Sub recibe_inicializacion(ByRef project_ As Projecto)
        ' Binds project from the direct form, which later calls to mic and speaker data depend on.
        project = My.Forms.direct.project
    End Sub

    Sub recibe_labels(ByVal a1 As Label, ByVal a2 As Label, ByVal a3 As Label, ByVal a4 As Label, ByVal a5 As Label, ByVal a6 As Label, ByVal a7 As Label, ByVal a8 As Label, ByVal a9 As Label, ByVal a10 As Label, ByVal frecs As Label)
        label_frecuencia = frecs

        labels(1) = a1
        labels(2) = a2
        labels(3) = a3
        labels(4) = a4
        labels(5) = a5
        labels(6) = a6
        labels(7) = a7
        labels(8) = a8
        labels(9) = a9
        labels(10) = a10

        For i = 1 To 10
            ' Gives each label its mic's curve colour, so the labels serve as a legend for the
            ' plot.
            labels(i).BackColor = Color.FromArgb(project.mic(i).colorR, project.mic(i).colorG, project.mic(i).colorB)
        Next
    End Sub

    Private Sub PictureBox1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Skips redraws while controles_deshabilitados is set.
        If controles_deshabilitados Then Exit Sub
        dibuja_respuesta()
    End Sub

    Function genera_respuesta(ByVal g2d As Graphics)
        Dim p_canvas As Integer
        Dim o_canvas As Integer
        Dim o_canvas_ant As Integer
        Dim spl As Double  'spl total

        Dim ordenada_Canvas As Double
        Dim punto_a_evaluar As New punto3d

        Dim acumulador_real As Double = 0
        Dim acumulador_imag As Double = 0


        o_canvas_ant = 0


        Dim UnaLinea As Pen = New Pen(Color.Black, 2)
        ' Called once per render, before the loops read each speaker's autorizado flag.
        project.autorizacionDeCajas()
        For i = 1 To project.numeroDeMics

            If project.mic(i).estado = True Then
                ' Resetting per mic stops a curve from joining onto the last point of the previous
                ' mic's curve.
                o_canvas_ant = 0
                For p_canvas = 0 To Me.Width
                    'encuentra puntos
                    ordenada_Canvas = vision.ordenada_invertida(p_canvas)
                    punto_a_evaluar.x = project.mic(i).image.ubicacion.x
                    punto_a_evaluar.y = project.mic(i).image.ubicacion.y
                    punto_a_evaluar.z = project.mic(i).image.ubicacion.z


                    UnaLinea.Color = Color.FromArgb(project.mic(i).colorR, project.mic(i).colorG, project.mic(i).colorB)
                    With project
                        For s = 1 To .numeroDeSpeakers
                            If .speaker(s).autorizado Then

                                ' This call leaves the speaker's amplitud and angulo_de_fase for
                                ' this point and frequency, which the next two lines add as a
                                ' phasor.
                                .speaker(s).calcula_spl_3d_lento(punto_a_evaluar, ordenada_Canvas)

                                acumulador_real += .speaker(s).amplitud * Math.Sin(.speaker(s).angulo_de_fase)

                                acumulador_imag += .speaker(s).amplitud * Math.Cos(.speaker(s).angulo_de_fase)

                            End If
                        Next

                        spl = Sqrt((acumulador_real) ^ 2 + (acumulador_imag) ^ 2)
                        ' Two equal in-phase speakers of amplitude 1 give magnitude 2, about 6.02
                        ' dB; in opposite phase they give 0, whose Log10 is negative infinity.
                        spl = 20 * Math.Log10(spl)


                        ' Clamps anything under 1 dB, negative infinity included, to 0 so the
                        ' curve stays on the plot.
                        If spl < 1 Then spl = 0

                    End With

                    'convierte spl a Y de canvas
                    o_canvas = vision.absisa(spl)
                    ' Zero marks the first column, which draws a zero-length segment instead of a
                    ' line from the top edge.
                    If o_canvas_ant = 0 Then o_canvas_ant = o_canvas

                    'grafica punto anterior a este:
                    g2d.DrawLine(UnaLinea, p_canvas - 1, o_canvas_ant, p_canvas, o_canvas)
                    o_canvas_ant = o_canvas

                    'escera los buffers de suma de representacion vectorial de fase
                    acumulador_real = 0.0
                    acumulador_imag = 0.0

                Next
                ' The curve stored with the mic's R button, over the same columns and mappings, with
                ' a thinner pen of the mic's colour.
                If project.mic(i).flagDebesMostrarFRGrabada Then
                    Dim lineaGrabada As Pen = New Pen(UnaLinea.Color, 1)
                    For p_canvas = 0 To Me.Width
                        o_canvas = vision.absisa(project.mic(i).memoriaCurvaNormal.nivel_en(vision.ordenada_invertida(p_canvas)))
                        g2d.DrawLine(lineaGrabada, p_canvas - 1, o_canvas_ant, p_canvas, o_canvas)
                        o_canvas_ant = o_canvas
                    Next
                End If
            End If

        Next

        ' Returns the same Graphics it was given, with the curves drawn on it.
        Return g2d
    End Function


    Sub dibuja_respuesta()
        ' Bitmap cannot be built with zero width or height, which a minimized or collapsed control
        ' would give.
        If Me.Width <= 0 OrElse Me.Height <= 0 Then Exit Sub
        vision.ancho_de_canvas = Me.Width
        vision.alto_de_canvas = Me.Height

        Dim bmp As Bitmap
        Dim g As Graphics

        bmp = New Bitmap(Me.Width(), Me.Height())
        g = Graphics.FromImage(bmp)

        g.Clear(Color.Black)

        ' Curves go first, so the grid and the translucent axis bands are painted over them.
        g = genera_respuesta(g)
        g = dibuja_rejillas(g)
        Dim anterior As Image = Me.Image
        ' The new image is assigned before the old one is disposed, so the control never holds a
        ' disposed image.
        Me.Image = bmp
        If anterior IsNot Nothing Then anterior.Dispose()

        bmp = Nothing
        ' Only the Graphics is disposed; the bitmap now belongs to Me.Image.
        g.Dispose()
        g = Nothing

    End Sub

    Private Function dibuja_rejillas(ByVal g2d As Graphics)
        Dim GridPen As Pen = New Pen(Brushes.Gray, 0)
        Dim GridFont As Font = New Font("arial", 9)

        Dim disp As SolidBrush
        disp = New SolidBrush(Color.Black)
        ' Alpha 180 darkens, without hiding, the curves behind the level band on the left and the
        ' frequency band at the bottom.
        disp.Color = Color.FromArgb(180, 0, 0, 0)
        g2d.FillRectangle(disp, 0, 0, 40, Me.Height)
        g2d.FillRectangle(disp, 40, Me.Height - 30, Me.Width, 30)

        Dim co As Color
        co = Color.LightGray

        Dim col As Color
        col = Color.FromArgb(150, co.R, co.G, co.B)
        GridPen.Color = col

        ' Level ticks every 25 px, each labelled with the level vision maps to that row; a 300 px
        ' canvas gets rows 25 through 275, eleven ticks.
        For i As Integer = 25 To vision.alto_de_canvas - 25 Step 25
            g2d.DrawLine(GridPen, 40, i, 50, i)
            g2d.DrawString(CStr(vision.absisa_invertida(i)), GridFont, System.Drawing.Brushes.LightGray, 0, i - 7)
        Next

        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center

        ' Frequency ticks every 50 px, centred under the tick and rounded to whole hertz; a 400 px
        ' canvas gets eight.
        For i As Integer = 50 To vision.ancho_de_canvas Step 50
            g2d.DrawLine(GridPen, i, vision.alto_de_canvas - 30, i, vision.alto_de_canvas - 20)
            g2d.DrawString(CStr(Math.Round(vision.ordenada_invertida(i))), GridFont, System.Drawing.Brushes.LightGray, i, vision.alto_de_canvas - 20, sf)
        Next

        For i As Integer = 25 To vision.alto_de_canvas - 25 Step 25
            ' Horizontal grid lines start at x = 50, to the right of the level labels.
            g2d.DrawLine(GridPen, 50, i, vision.ancho_de_canvas, i)
        Next

        For i As Integer = 50 To vision.ancho_de_canvas Step 50
            ' Vertical grid lines run from the top of the bottom band up to the top edge.
            g2d.DrawLine(GridPen, i, vision.alto_de_canvas - 30, i, 0)
        Next

        GridPen.Dispose()
        GridFont.Dispose()
        disp.Dispose()
        sf.Dispose()

        Return g2d


    End Function

    Private Sub mouse_wheel()

    End Sub

    Private Sub supermousewheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        Dim ordenada As Integer = e.X

        ' Pointer columns left of 50 px zoom the level axis, the rest zoom frequency; a zero Delta
        ' zooms nothing but still redraws.
        If ordenada < 50 Then  'mouse en canvas de spl
            If e.Delta < 0 Then
                vision.zoom_out_nivel()
            ElseIf e.Delta > 0 Then
                vision.zoom_in_nivel()
            End If
        Else   'mouse encima de canvas de frecuencias
            If e.Delta < 0 Then
                vision.zoom_out_frecuencia()
            ElseIf e.Delta > 0 Then
                vision.zoom_in_frecuencia()
            End If
        End If

        dibuja_respuesta()
    End Sub

    Private Sub mouse_arrastrando(ByVal e As System.Windows.Forms.MouseEventArgs)

        vision.calcula_nivel_abajo_y_frecuencia_izquierda_por_mouse_dragged(e.X, e.Y)
        dibuja_respuesta()

    End Sub

    Private Sub mouse_move()

    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Taking focus on hover lets this control receive MouseWheel, which WinForms sends to the
        ' focused control.
        Me.Focus()

        ' With the left button held the movement pans the view, otherwise it updates the hover
        ' readout.
        If MouseButtons = Windows.Forms.MouseButtons.Left Then
            mouse_arrastrando(e)
        Else
            mouse_moviendo_sin_clic(e)
        End If
    End Sub

    Private Sub mouse_moviendo_sin_clic(ByVal e As System.Windows.Forms.MouseEventArgs)
        vision.set_frecuencia_inmediata(vision.ordenada_invertida(e.X))
        vision.set_nivel_inmediato(vision.absisa_invertida(e.Y))
        genera_respuesta_frecuencia_inmediata_en_mics()
    End Sub

    Private Sub mouse_down()
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' Stores the current hover values as the anchor for a drag, using the values the last
        ' MouseMove left in vision.
        vision.set_nivel_en_mouse_down(vision.get_nivel_inmediato())
        vision.set_frecuencia_en_mouse_down(vision.get_frecuencia_inmediata)
        vision.set_nivel_abajo_en_mouse_down(vision.getNivelAbajo)
    End Sub

    ''' <summary>
    ''' Repeats one column of genera_respuesta for a single mic at the hover frequency; which
    ''' accumulator takes sine and which takes cosine does not change the magnitude.
    ''' </summary>
    Private Function genera_nivel_inmediato_en_mic(ByVal numero_de_mic As Integer)

        Dim spl As Double
        Dim punto_a_evaluar As New punto3d
        Dim frecuencia As Double

        frecuencia = vision.get_frecuencia_inmediata()  'orden = frecuencia
        punto_a_evaluar = project.mic(numero_de_mic).image.ubicacion

        Dim acumulador_real As Double = 0
        Dim acumulador_imag As Double = 0

        For s = 1 To project.numeroDeSpeakers
            If project.speaker(s).autorizado Then
                project.speaker(s).calcula_spl_3d_lento(punto_a_evaluar, frecuencia)

                acumulador_real += project.speaker(s).amplitud * Math.Cos(project.speaker(s).angulo_de_fase)

                acumulador_imag += project.speaker(s).amplitud * Math.Sin(project.speaker(s).angulo_de_fase)

            End If
        Next

        ' spl starts at 0, so this adds onto nothing and amounts to an assignment.
        spl += Sqrt((acumulador_imag) ^ 2 + (acumulador_real) ^ 2)
        spl = 20 * Math.Log10(spl)
        If spl < 1 Then spl = 0

        Return spl
    End Function

    Private Sub genera_respuesta_frecuencia_inmediata_en_mics()

        label_frecuencia.Text = "F : " & Math.Round(vision.get_frecuencia_inmediata) & " Hz"

        project.autorizacionDeCajas()
        ' The fixed bound of 10 matches the labels array and requires project.mic to have at least
        ' ten entries.
        For i As Integer = 1 To 10
            If project.mic(i).estado Then
                ' Shows the level rounded to whole decibels; labels of disabled mics keep their
                ' last text.
                labels(i).Text = Math.Round(genera_nivel_inmediato_en_mic(i))
            End If
        Next

    End Sub
End Class
