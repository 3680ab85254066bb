' Draws a plan view of a sound field at height zero inside a PictureBox that fills its container:
' a grid with coordinate labels, speaker wireframes, microphone outlines and, when asked, a colour
' map of the predicted level. DIBUJA_EL_MUNDO is the entry point: it copies the control size into
' vision, renders into a fresh bitmap (simulation or plain white), draws the grid, speakers and
' microphones over it, then swaps the bitmap into Image. Mouse handlers pan on left drag from the
' origin saved at mouse down, show cursor coordinates, zoom on the wheel and redraw. Every drawing
' method reads project, so recibe_inicializacion must run before the first draw.
Option Strict Off 
Option Explicit On 
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Public Class SoundField2d_planview
    Inherits PictureBox


    ''' <summary>
    ''' Identifier handed to destruye_plan2d when the view is destroyed; set through
    ''' set_numero_de_identificacion.
    ''' </summary>
    Dim numero_de_identificacion As Integer = 0
    ''' <summary>
    ''' Holds canvas size, zoom and pan origin, plus the pixel-to-world conversions
    ''' (ordenada_invertida for horizontal pixels, absisa_invertida for vertical) and their inverses
    ''' used by every draw step.
    ''' </summary>
    Public vision As Parametros_de_visualizacion_2d

    Public project As Projecto

    ''' <summary>
    ''' Passed as acabamos_de_generar on mouse up and resize, so when True those events rerun the
    ''' whole simulation instead of drawing on white.
    ''' </summary>
    Public auto_paint As Boolean = False
    Public hd_mode As Boolean = False
    ''' <summary>
    ''' Chooses phasor summation (amplitude with phase angle) over a plain sum of amplitudes, and
    ''' 20·log10 over 10·log10 in calcula_spl_en; it is also handed to each speaker.
    ''' </summary>
    Public fase_activada As Boolean = False


    ''' <summary>
    ''' Size in pixels of one simulated cell; each generator overwrites it: 5 normally, 2 in
    ''' genera_simulacion with hd, 1 in genera_simulacion_conlockbits with hd.
    ''' </summary>
    Dim resolucion As Integer = 5

    Public frecuencia_f1 As Double
    ''' <summary>
    ''' Compared with the ANCHO_BANDA_* constants; a value matching none of them leaves max at 0, so
    ''' only the centre frequency is used.
    ''' </summary>
    Public ancho_de_banda As Integer = 0
    Public checkboxAutoDeContainer As CheckBox
    Sub New()
        ' Built from the size the control has at construction; DIBUJA_EL_MUNDO refreshes the
        ' canvas size on every draw, after docking has sized the control.
        vision = New Parametros_de_visualizacion_2d(Me.Width, Me.Height)
        Me.BorderStyle = BorderStyle.FixedSingle
        frecuencia_f1 = 1000
        Me.Dock = DockStyle.Fill

    End Sub

    Sub setControlesContainer(check As CheckBox)
        checkboxAutoDeContainer = check
    End Sub
    ''' <summary>
    ''' project is taken from the direct form's project rather than from project_.
    ''' </summary>
    Public Sub recibe_inicializacion(ByRef project_ As Projecto)
        project = My.Forms.direct.project

    End Sub

    Sub set_numero_de_identificacion(ByVal index As Integer)
        numero_de_identificacion = index
    End Sub

    Function get_numero_de_identificacion()
        Return numero_de_identificacion
    End Function

    Private Function dibuja_xy_inmediato(ByVal g2d As Graphics, ByVal acabamos_de_generar As Boolean)
        Dim posicion As Integer
        posicion = vision.ancho_de_canvas - 120

        g2d.FillRectangle(Brushes.White, posicion, 5, 100, 25)



        Dim fuente_ As New Font("arial", 10)
        Dim xx, yy, x2, y2 As Double

        ' Converts to display units rounded to one decimal: with unidad_de_medida 100 and
        ' x_inmediato 1234, 12.34 × 10 = 123.4 rounds to 123, giving 12.3; Math.Round sends halves
        ' to even, so 12.25 shows as 12.2.
        xx = Math.Round(vision.x_inmediato / unidad_de_medida * 10) / 10

        yy = vision.y_inmediato
        yy = Math.Round(yy / unidad_de_medida * 10) / 10


        x2 = Math.Round(punto_clickeado.x / unidad_de_medida * 10) / 10

        y2 = punto_clickeado.y
        y2 = Math.Round(y2 / unidad_de_medida * 10) / 10

        g2d.DrawString("( " & xx & ", " & yy & " , 0.0 )", fuente_, Brushes.Black, posicion, 15)
        g2d.DrawString("( " & x2 & ", " & y2 & " , 0.0 )", fuente_, Brushes.Black, posicion, 25)

        ' Returns the same Graphics so callers can chain draw steps.
        Return g2d

    End Function

    Public Sub destruccion()
        destruye_plan2d(numero_de_identificacion)
    End Sub

    ''' <summary>
    ''' Hooked to the FormClosed of the window that holds the view.
    ''' </summary>
    Sub TheFormIsClosing(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        destruccion()
    End Sub

    ''' <summary>
    ''' Level in dB at one point: picks the bands, sums each band's speaker contributions into a
    ''' complex value (a real, b imaginary), adds the band magnitudes, averages them over max+1
    ''' bands and takes the log. Two speakers of amplitude 1 at phase 0 in one third-octave band
    ''' give magnitude 2: 20·log10(2) ≈ 6.02 dB with phase on, 10·log10(2) ≈ 3.01 dB with it off. If
    ''' nothing contributes the average is 0 and Log10 returns negative infinity.
    ''' </summary>
    Private Function calcula_spl_en(ByVal p1 As punto3d, ByVal f1 As Double)

        ' The speaker calls receive this copy rather than the caller's point.
        Dim p As New punto3d
        p.x = p1.x
        p.y = p1.y
        p.z = p1.z


        Dim spl_tercio_octava As Double
        Dim spl_una_octava As Double
        Dim spl_dos_octavas As Double
        Dim spl_total_suma_de_tres_anchos_de_banda As Double
        Dim spl_resultado_final_en_db As Double

        Dim a As Double = 0
        Dim b As Double = 0

        Dim frecuencia(10) As Double
        Dim numero_de_la_frecuencia_iso(10) As Integer


        Dim k2 As Integer
        ' Index of f1 in the ISO frequency table; neighbouring bands are reached by stepping this
        ' index.
        k2 = get_numero_de_frecuencia_iso(f1)

        frecuencia(0) = f1
        numero_de_la_frecuencia_iso(0) = k2

        Dim max As Integer = 0

        If ancho_de_banda = ANCHO_BANDA_TERCIO_OCTAVA Then

            max = 0

        ElseIf ancho_de_banda = ANCHO_BANDA_UNA_OCTAVA Then

            max = 2

            ' One octave averages three third-octave bands: the centre one and the ones at k2-1
            ' and k2+1.
            frecuencia(1) = get_frecuencia_iso(k2 - 1)
            frecuencia(2) = get_frecuencia_iso(k2 + 1)

            numero_de_la_frecuencia_iso(1) = numero_de_la_frecuencia_iso(0) - 1
            numero_de_la_frecuencia_iso(2) = numero_de_la_frecuencia_iso(0) + 1

        ElseIf ancho_de_banda = ANCHO_BANDA_DOS_OCTAVAS Then

            max = 4

            ' Two octaves average five bands, k2-2 through k2+2.
            frecuencia(1) = get_frecuencia_iso(k2 - 1)
            frecuencia(2) = get_frecuencia_iso(k2 + 1)
            frecuencia(3) = get_frecuencia_iso(k2 - 2)
            frecuencia(4) = get_frecuencia_iso(k2 + 2)

            numero_de_la_frecuencia_iso(1) = numero_de_la_frecuencia_iso(0) - 1
            numero_de_la_frecuencia_iso(2) = numero_de_la_frecuencia_iso(0) + 1
            numero_de_la_frecuencia_iso(3) = numero_de_la_frecuencia_iso(0) - 2
            numero_de_la_frecuencia_iso(4) = numero_de_la_frecuencia_iso(0) + 2


        ElseIf ancho_de_banda = ANCHO_BANDA_PONDERACION_Z Then

            max = 8

            ' Z weighting ignores f1 and uses nine fixed frequencies, each turned into its ISO
            ' index below.
            frecuencia(0) = 100
            frecuencia(1) = 200
            frecuencia(2) = 400
            frecuencia(3) = 800
            frecuencia(4) = 1600
            frecuencia(5) = 2000
            frecuencia(6) = 3150
            frecuencia(7) = 6300
            frecuencia(8) = 12500

            numero_de_la_frecuencia_iso(0) = get_numero_de_frecuencia_iso(frecuencia(0))
            numero_de_la_frecuencia_iso(1) = get_numero_de_frecuencia_iso(frecuencia(1))
            numero_de_la_frecuencia_iso(2) = get_numero_de_frecuencia_iso(frecuencia(2))
            numero_de_la_frecuencia_iso(3) = get_numero_de_frecuencia_iso(frecuencia(3))
            numero_de_la_frecuencia_iso(4) = get_numero_de_frecuencia_iso(frecuencia(4))
            numero_de_la_frecuencia_iso(5) = get_numero_de_frecuencia_iso(frecuencia(5))
            numero_de_la_frecuencia_iso(6) = get_numero_de_frecuencia_iso(frecuencia(6))
            numero_de_la_frecuencia_iso(7) = get_numero_de_frecuencia_iso(frecuencia(7))
            numero_de_la_frecuencia_iso(8) = get_numero_de_frecuencia_iso(frecuencia(8))



        End If

        Dim q, j As Integer

        For q = 0 To max

            For j = 1 To project.numeroDeSpeakers

                f1 = frecuencia(q)

                If project.speaker(j).autorizado Then
                    ' Fills amplitud and angulo_de_fase on the speaker, which are read right
                    ' after; in genera_simulacion each speaker's calcula_constantes_para_generador
                    ' runs before the grid loop that calls this.
                    project.speaker(j).calcula_spl_3d_rapido(p, numero_de_la_frecuencia_iso(q), fase_activada)

                    If fase_activada Then
                        ' Phasor sum: each speaker adds its cosine and sine components, so
                        ' opposite phases cancel.
                        a = a + project.speaker(j).amplitud * Math.Cos(project.speaker(j).angulo_de_fase)
                        b = b + project.speaker(j).amplitud * Math.Sin(project.speaker(j).angulo_de_fase)
                    Else
                        ' Without phase the amplitudes add as plain numbers and b stays 0, so the
                        ' magnitude below equals a.
                        a = a + project.speaker(j).amplitud
                        b = 0
                    End If

                End If
            Next

            ' Adds this band's magnitude; a and b are cleared next so each band starts from zero.
            spl_tercio_octava = spl_tercio_octava + Math.Sqrt(b * b + a * a)

            a = 0
            b = 0

        Next


        ' Mean of the band magnitudes: for one octave with magnitudes 2, 4 and 6 the mean is 4.
        spl_total_suma_de_tres_anchos_de_banda = spl_tercio_octava / (max + 1)

        If fase_activada Then
            spl_resultado_final_en_db = 20 * Math.Log10(spl_total_suma_de_tres_anchos_de_banda)
        Else
            spl_resultado_final_en_db = 10 * Math.Log10(spl_total_suma_de_tres_anchos_de_banda)
        End If


        spl_resultado_final_en_db = spl_resultado_final_en_db

        Return spl_resultado_final_en_db

    End Function

    ''' <summary>
    ''' Paints the colour map cell by cell into g2d: for each square of resolucion pixels it takes
    ''' the level at the cell centre, maps it to a colour and fills the square, then writes the
    ''' elapsed time in red near the bottom left.
    ''' </summary>
    Function genera_simulacion(ByVal g2d As Graphics, hd As Boolean)


        Dim cronometro As Stopwatch = Stopwatch.StartNew()


        If hd Then
            resolucion = 2
        Else
            resolucion = 5
        End If

        Dim rec As New Drawing.Rectangle(0, 0, resolucion, resolucion)

        Dim sb As New System.Drawing.SolidBrush _
    (Drawing.Color.Aqua)
        Dim spl_resultado_final_en_db As Double
        Dim spl_total_suma_de_tres_anchos_de_banda As Double
        Dim f1 As Double = frecuencia_f1

        Dim spl_total As Double = 0

        Dim p1 As New punto3d


        Dim a As Double = 0
        Dim b As Double = 0


        Dim frecuencia(10) As Double

        Dim k2 As Integer
        k2 = get_numero_de_frecuencia_iso(f1)

        frecuencia(0) = f1


        Dim j As Integer

        ' Every speaker is prepared, including ones later skipped because autorizado is not set.
        For j = 1 To project.numeroDeSpeakers
            project.speaker(j).calcula_constantes_para_generador(fase_activada)
        Next

        Dim max As Integer = 0

        If ancho_de_banda = ANCHO_BANDA_TERCIO_OCTAVA Then

            max = 0

        ElseIf ancho_de_banda = ANCHO_BANDA_UNA_OCTAVA Then

            max = 2

            frecuencia(1) = get_frecuencia_iso(k2 - 1)
            frecuencia(2) = get_frecuencia_iso(k2 + 1)


        ElseIf ancho_de_banda = ANCHO_BANDA_DOS_OCTAVAS Then

            max = 4

            frecuencia(1) = get_frecuencia_iso(k2 - 1)
            frecuencia(2) = get_frecuencia_iso(k2 + 1)
            frecuencia(3) = get_frecuencia_iso(k2 - 2)
            frecuencia(4) = get_frecuencia_iso(k2 + 2)


        ElseIf ancho_de_banda = ANCHO_BANDA_PONDERACION_Z Then

            max = 8

            frecuencia(0) = 100
            frecuencia(1) = 200
            frecuencia(2) = 400
            frecuencia(3) = 800
            frecuencia(4) = 1600
            frecuencia(5) = 2000
            frecuencia(6) = 3150
            frecuencia(7) = 6300
            frecuencia(8) = 12500


        End If


        ' Runs once before the grid loop; calcula_spl_en only counts speakers whose autorizado is
        ' set.
        project.autorizacionDeCajas()
        ' Both loops include Width and Height themselves, so the last row and column of cells may
        ' hang past the edge; Width 400 with step 5 gives x = 0, 5, …, 400, 81 columns.
        For x As Integer = 0 To Me.Width Step resolucion


            For y As Integer = 0 To Me.Height Step resolucion

                ' Samples the cell centre: with resolucion 5 the point is 2.5 pixels inside the
                ' cell, converted to world coordinates.
                p1.x = vision.ordenada_invertida(x + (resolucion / 2))
                p1.y = vision.absisa_invertida(y + (resolucion / 2))
                p1.z = 0


                spl_resultado_final_en_db = calcula_spl_en(p1, frecuencia_f1)

                ' get_color_from_spl returns Object; Nothing becomes Color.Empty, which is fully
                ' transparent, so that cell leaves the bitmap as it was.
                Dim dColor As Object = get_color_from_spl(spl_resultado_final_en_db)
                Dim colorToUse As Color = If(dColor Is Nothing, Color.Empty, CType(dColor, Color))

                Dim clr As System.Drawing.Color = colorToUse
                rec.X = x
                rec.Y = y

                sb.Color = clr
                g2d.FillRectangle(sb, rec)

            Next

        Next

        cronometro.Stop()
        Dim texto As String = "Generated in: " & cronometro.ElapsedMilliseconds & " ms."

        Dim fuente_ As New Font("arial", 10)
        g2d.DrawString(texto, fuente_, Brushes.Red, 40, Me.Height - 40)


        Return g2d


    End Function
    ''' <summary>
    ''' Same colour map written straight into the bytes of Me.Image, which must hold a Bitmap at
    ''' least Width by Height. The level is computed inline: speakers are filtered by estado,
    ''' calcula_spl_3d_lento gets the frequency in Hz, and 20·log10 is always used; with phase off
    ''' Cos(0)=1 and Sin(0)=0, so amplitudes add. The buffer is copied back and unlocked, then the
    ''' bitmap is drawn onto g2d.
    ''' </summary>
    Function genera_simulacion_conlockbits(ByVal g2d As Graphics, hd As Boolean)

        Dim bitmapData As BitmapData = Nothing
        Dim byteArray As Byte()
        Dim bitMap As Bitmap = Me.Image

        Dim bm As Bitmap = bitMap

        Dim rectlock As New Rectangle(0, 0, Me.Width, Me.Height)
        ' LockBits in Format24bppRgb with ReadWrite hands out the pixels in that format and writes
        ' changes back on UnlockBits.
        bitmapData = bm.LockBits(rectlock, ImageLockMode.[ReadWrite], PixelFormat.Format24bppRgb)
        ' Stride is the row length padded to a multiple of four bytes: Width 101 needs 303 bytes
        ' and gets a stride of 304, so the buffer is Stride × Height.
        byteArray = New Byte(bitmapData.Stride * Me.Height - 1) {}
        ' The whole image is read first so that pixels not written below go back unchanged.
        Marshal.Copy(bitmapData.Scan0, byteArray, 0, byteArray.Length)


        If hd Then
            resolucion = 1
        Else
            resolucion = 5
        End If

        Dim rec As New Drawing.Rectangle(0, 0, resolucion, resolucion)

        Dim sb As New System.Drawing.SolidBrush _
       (Drawing.Color.Aqua)

        Dim spl_resultado_final_en_db As Double
        Dim spl_total_suma_de_tres_anchos_de_banda As Double

        Dim f1 As Double = frecuencia_f1

        Dim spl_total As Double = 0

        Dim p1 As New punto3d


        Dim a As Double = 0
        Dim b As Double = 0


        Dim frecuencia(10) As Double

        Dim k2 As Integer
        k2 = get_numero_de_frecuencia_iso(f1)

        frecuencia(0) = f1

        Dim max As Integer = 0
        If ancho_de_banda = ANCHO_BANDA_TERCIO_OCTAVA Then
            max = 0
        ElseIf ancho_de_banda = ANCHO_BANDA_UNA_OCTAVA Then
            max = 2
            frecuencia(1) = get_frecuencia_iso(k2 - 1)
            frecuencia(2) = get_frecuencia_iso(k2 + 1)

        ElseIf ancho_de_banda = ANCHO_BANDA_DOS_OCTAVAS Then
            max = 4

            frecuencia(1) = get_frecuencia_iso(k2 - 1)
            frecuencia(2) = get_frecuencia_iso(k2 + 1)
            frecuencia(3) = get_frecuencia_iso(k2 - 2)
            frecuencia(4) = get_frecuencia_iso(k2 + 2)

        ElseIf ancho_de_banda = ANCHO_BANDA_PONDERACION_Z Then
            max = 8
            frecuencia(0) = 100
            frecuencia(1) = 200
            frecuencia(2) = 400
            frecuencia(3) = 800
            frecuencia(4) = 1600
            frecuencia(5) = 2000
            frecuencia(6) = 3150
            frecuencia(7) = 6300
            frecuencia(8) = 12500
        End If

        Dim q, j As Integer
        ' Here x walks rows up to Height-1 and y walks columns, so the world x comes from y and
        ' the world y from x.
        For x As Integer = 0 To Me.Height - 1 Step resolucion
            For y As Integer = 0 To Me.Width - 1 Step resolucion
                p1.x = vision.ordenada_invertida(y + (resolucion / 2))
                p1.y = vision.absisa_invertida(x + (resolucion / 2))
                p1.z = 0
                For q = 0 To max
                    f1 = frecuencia(q)

                    For j = 1 To project.numeroDeSpeakers
                        If project.speaker(j).estado Then
                            project.speaker(j).calcula_spl_3d_lento(p1, f1)

                            If fase_activada Then
                                a = a + project.speaker(j).amplitud * Math.Cos(project.speaker(j).angulo_de_fase)
                                b = b + project.speaker(j).amplitud * Math.Sin(project.speaker(j).angulo_de_fase)
                            Else
                                a = a + project.speaker(j).amplitud * Math.Cos(0)
                                b = b + project.speaker(j).amplitud * Math.Sin(0)
                            End If
                        End If

                    Next
                    ' Magnitude of this band's phasor sum, added up across bands and cleared for
                    ' the next band.
                    spl_total = spl_total + Math.Sqrt(Math.Pow(b, 2) + Math.Pow(a, 2))
                    b = 0
                    a = 0
                Next
                spl_total_suma_de_tres_anchos_de_banda = spl_total / (max + 1)
                spl_resultado_final_en_db = 20 * Math.Log10(spl_total_suma_de_tres_anchos_de_banda)

                ' Cleared so the next cell starts its band sum from zero.
                spl_total = 0

                Dim dColor As Object = get_color_from_spl(spl_resultado_final_en_db)
                Dim colorToUse As Color = If(dColor Is Nothing, Color.Empty, CType(dColor, Color))

                Dim clr As System.Drawing.Color
                clr = colorToUse
                ' Rows come from x and columns from y here, each row is Stride bytes long and each
                ' pixel takes three bytes. With Width 100 (Stride 300), row 2 and column 3 land at
                ' byte 609, written in B, G, R order as Format24bppRgb stores them. Every pixel of
                ' the cell takes its colour; cells at the edges are cut at the bitmap.
                For fila As Integer = x To Math.Min(x + resolucion, Me.Height) - 1
                    For columna As Integer = y To Math.Min(y + resolucion, Me.Width) - 1
                        Dim pos As Integer = (fila * bitmapData.Stride) + (columna * 3)
                        byteArray(pos) = clr.B
                        byteArray(pos + 1) = clr.G
                        byteArray(pos + 2) = clr.R
                    Next
                Next
            Next
        Next


        ' The buffer must be copied back before UnlockBits; after unlocking, Scan0 no longer
        ' points at the pixels.
        Runtime.InteropServices.Marshal.Copy(byteArray, 0, bitmapData.Scan0, byteArray.Length)
        bitMap.UnlockBits(bitmapData)
        g2d.DrawImage(bitMap, 0, 0)

        Return g2d


    End Function
    Private Sub eventos_de_mouse()


    End Sub

    ''' <summary>
    ''' Redraws on release; the simulation reruns only when auto_paint is True.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        DIBUJA_EL_MUNDO(auto_paint, False)
    End Sub
    ''' <summary>
    ''' Saves the pan origin and the world point under the cursor; the drag in Picturebox1_Mousemove
    ''' measures from these.
    ''' </summary>
    Private Sub picturebox1_mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        vision.xizquierdo__ = vision.xizquierdo
        vision.yabajo__ = vision.yabajo
        vision.xinicio = vision.x_inmediato
        vision.yinicio = vision.y_inmediato


    End Sub
    Sub mouse_move()


    End Sub
    ''' <summary>
    ''' Left drag moves the view so the grabbed world point stays under the cursor; otherwise it
    ''' updates the coordinate readout.
    ''' </summary>
    Private Sub Picturebox1_Mousemove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove


        If MouseButtons = Windows.Forms.MouseButtons.Left Then

            ' Pixels divided by zoom give world units: with xinicio 10, e.X 200 and 20 pixels per
            ' unit the left edge becomes 10 − 10 = 0.
            vision.xizquierdo = vision.xinicio - (e.X / (vision.factor_de_zoom_inicial * vision.factorzoom))
            vision.yabajo = vision.yinicio + ((e.Y - vision.alto_de_canvas) / (vision.factor_de_zoom_inicial * vision.factorzoom))
            ' Dragging redraws without simulation, so the colour map is replaced by white until a
            ' redraw with acabamos_de_generar True.
            DIBUJA_EL_MUNDO(False, False)

        Else
            vision.x_inmediato = vision.ordenada_invertida(e.X)
            vision.y_inmediato = vision.absisa_invertida(e.Y)

            escribe_xy_inmediato()

        End If


    End Sub

    ''' <summary>
    ''' Draws on the screen through CreateGraphics, not into Image, so the next change of Image
    ''' covers it; it disposes its font, pen and Graphics.
    ''' </summary>
    Private Sub escribe_xy_inmediato()
        Dim g2d As Graphics
        g2d = Me.CreateGraphics
        Dim pen As New Pen(Color.Black, 3)

        Dim posicion As Integer
        posicion = vision.ancho_de_canvas - 120

        g2d.FillRectangle(Brushes.Cyan, posicion, 5, 100, 25)

        Dim fuente_ As New Font("arial", 8)
        Dim xx, yy, x2, y2 As Double

        xx = Math.Round(vision.x_inmediato / unidad_de_medida * 10) / 10

        yy = vision.y_inmediato
        yy = Math.Round(yy / unidad_de_medida * 10) / 10

        x2 = Math.Round(punto_clickeado.x / unidad_de_medida * 10) / 10

        y2 = punto_clickeado.y
        y2 = Math.Round(y2 / unidad_de_medida * 10) / 10

        g2d.DrawString("( " & xx & ", " & yy & " , 0.0 )", fuente_, Brushes.Black, posicion, 5)
        g2d.DrawString("( " & x2 & ", " & y2 & " , 0.0 )", fuente_, Brushes.Black, posicion, 15)
        fuente_.Dispose()
        pen.Dispose()
        g2d.Dispose()
    End Sub

    Sub RESIZE()

    End Sub

    Private Sub PictureBox1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Global flag that stops redraws on resize while controls are disabled.
        If controles_deshabilitados Then
            Return
        End If
        DIBUJA_EL_MUNDO(auto_paint, False)
    End Sub
    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Draws each face of every speaker that isOn as a closed outline: a face with 4 vertices gets
    ''' edges 1-2, 2-3, 3-4, then the closing edge 4-1. The pen is white over a freshly generated
    ''' map and black on a white background.
    ''' </summary>
    Private Function dibuja_speakers(ByVal g2d As Graphics, ByVal acabamos_de_generar As Boolean)
        Dim pen_speakers As New Pen(Color.Black, 2)


        If acabamos_de_generar Then
            pen_speakers.Color = Color.White
        End If

        Dim sig As Integer = 0

        Dim i, j, k As Integer


        Dim ini As Point = Nothing
        Dim fin As Point = Nothing

        For i = 1 To project.numeroDeSpeakers

            If project.speaker(i).isOn Then
                project.speaker(i).actualizar_wireframe()
                For j = 1 To project.speaker(i).forma.numero_de_caras

                    For k = 1 To project.speaker(i).forma.cara(j).numero_de_vertices - 1
                        ini.X = vision.ordenada(project.speaker(i).forma.cara(j).p(k).x)
                        ini.Y = vision.absisa(project.speaker(i).forma.cara(j).p(k).y)
                        fin.X = vision.ordenada(project.speaker(i).forma.cara(j).p(k + 1).x)
                        fin.Y = vision.absisa(project.speaker(i).forma.cara(j).p(k + 1).y)

                        g2d.DrawLine(pen_speakers, ini, fin)
                    Next
                    ' Closing edge from the last vertex back to the first.
                    sig = project.speaker(i).forma.cara(j).numero_de_vertices
                    ini.X = vision.ordenada(project.speaker(i).forma.cara(j).p(sig).x)
                    ini.Y = vision.absisa(project.speaker(i).forma.cara(j).p(sig).y)
                    fin.X = vision.ordenada(project.speaker(i).forma.cara(j).p(1).x)
                    fin.Y = vision.absisa(project.speaker(i).forma.cara(j).p(1).y)
                    g2d.DrawLine(pen_speakers, ini, fin)

                Next
            End If


        Next

        Return g2d

    End Function
    ''' <summary>
    ''' Grid in screen space anchored at the canvas centre: vertical lines every 100 px, horizontal
    ''' every 50 px, each labelled with its world coordinate rounded to 0.01 display units. With a
    ''' width of 800, vertical lines fall at 400, 500, …, 800 and 300, 200, 100; 0 is skipped
    ''' because the leftward loop stops at 40. The centre lines are drawn by both loops of each
    ''' pair. Lines stop 20 px above the bottom and start 30 px from the left, leaving room for the
    ''' labels.
    ''' </summary>
    Private Function dibuja_rejillas(ByVal g2d As Graphics, ByVal acabamos_de_generar As Boolean)


        Dim pen_rejillas As New Pen(Color.Gray, 1)

        Dim fuente_enteros As New Font("arial", 10)

        Dim ini As Point = Nothing
        Dim fin As Point = Nothing

        ' comienza centrado en las x
        Dim format As StringFormat = New StringFormat()
        format.Alignment = StringAlignment.Center

        Dim xzc As Integer
        For x As Integer = Math.Round(vision.ancho_de_canvas / 2) To (vision.ancho_de_canvas) Step 100

            g2d.DrawLine(pen_rejillas, x, 0, x, vision.alto_de_canvas - 20)

            g2d.DrawString(Math.Round(vision.ordenada_invertida(x) / unidad_de_medida * 100) / 100, fuente_enteros, Brushes.Gray, x, vision.alto_de_canvas - 20, format)

        Next

        For x2 As Integer = Math.Round(vision.ancho_de_canvas / 2) To 40 Step -100

            g2d.DrawLine(pen_rejillas, x2, 0, x2, vision.alto_de_canvas - 20)

            g2d.DrawString(Math.Round(vision.ordenada_invertida(x2) / unidad_de_medida * 100) / 100, fuente_enteros, Brushes.Gray, x2, vision.alto_de_canvas - 20, format)

        Next


        For y As Integer = Math.Round(vision.alto_de_canvas / 2) To 0 Step -50 ' NUMEROS POSITIVOS

            g2d.DrawLine(pen_rejillas, 30, y, vision.ancho_de_canvas, y)

            g2d.DrawString(Math.Round(vision.absisa_invertida(y) / unidad_de_medida * 100) / 100, fuente_enteros, Brushes.Gray, 0, y - 8)

        Next

        For y As Integer = Math.Round(vision.alto_de_canvas / 2) To (vision.alto_de_canvas - 30) Step 50 ' NUMEROS NEGATIVOS

            g2d.DrawLine(pen_rejillas, 30, y, vision.ancho_de_canvas, y)

            g2d.DrawString(Math.Round(vision.absisa_invertida(y) / unidad_de_medida * 100) / 100, fuente_enteros, Brushes.Gray, 0, y - 8)
        Next


        Return g2d
    End Function

    ''' <summary>
    ''' Two passes over the microphones whose estado is set: first 3 px black lines, then 1 px lines
    ''' in each microphone's own colour on top, so every line shows a black edge.
    ''' </summary>
    Private Function dibuja_microfonos(ByVal g2d As Graphics, ByVal acabamos_de_generar As Boolean)
        Dim pen_speakers As New Pen(Color.Black, 3)

        Dim ini As Point = Nothing
        Dim fin As Point = Nothing
        Dim i, j As Integer

        For i = 1 To project.numeroDeMics

            If project.mic(i).estado Then
                project.mic(i).image.actualizar_puntos()

                For j = 1 To project.mic(i).image.numero_de_lineas

                    ini.X = vision.ordenada(project.mic(i).image.linea(j).p1.x)
                    ini.Y = vision.absisa(project.mic(i).image.linea(j).p1.y)
                    fin.X = vision.ordenada(project.mic(i).image.linea(j).p2.x)
                    fin.Y = vision.absisa(project.mic(i).image.linea(j).p2.y)

                    g2d.DrawLine(pen_speakers, ini, fin)

                Next

            End If


        Next


        pen_speakers = New Pen(Color.Black, 1)

        For i = 1 To project.numeroDeMics

            If project.mic(i).estado Then
                project.mic(i).image.actualizar_puntos()
                pen_speakers.Color = Color.FromArgb(project.mic(i).colorR, project.mic(i).colorG, project.mic(i).colorB)
                For j = 1 To project.mic(i).image.numero_de_lineas

                    ini.X = vision.ordenada(project.mic(i).image.linea(j).p1.x)
                    ini.Y = vision.absisa(project.mic(i).image.linea(j).p1.y)
                    fin.X = vision.ordenada(project.mic(i).image.linea(j).p2.x)
                    fin.Y = vision.absisa(project.mic(i).image.linea(j).p2.y)

                    g2d.DrawLine(pen_speakers, ini, fin)

                Next
            End If

        Next


        Return g2d
    End Function

    ''' <summary>
    ''' Brings vision up to date with the control, then builds the image in layers: simulation or
    ''' white first, then grid, speakers and microphones on top. ancho_inicial is a tenth of the
    ''' canvas width and factorzoom compares it with the world width now visible: 800 px gives 80,
    ''' and a visible width of 40 gives factorzoom 2.
    ''' </summary>
    Public Sub DIBUJA_EL_MUNDO(ByVal acabamos_de_generar As Boolean, ByVal hd As Boolean)

        vision.ancho_de_canvas = Me.Width
        vision.alto_de_canvas = Me.Height
        vision.ancho_inicial = vision.ancho_de_canvas / 10
        vision.alto_inicial = vision.alto_de_canvas / 10

        vision.ancho = vision.ordenada_invertida(vision.ancho_de_canvas) - (vision.ordenada_invertida(0))
        vision.factorzoom = vision.ancho_inicial / vision.ancho

        ' A new bitmap the size of the control on every call, so nothing from the previous image
        ' carries over.
        Dim bmp As New Bitmap(Me.Width, Me.Height)
        Dim g2d As Graphics = Graphics.FromImage(bmp)

        If acabamos_de_generar Then
            If hd Then
                g2d = genera_simulacion(g2d, True)
            Else
                g2d = genera_simulacion(g2d, False)
            End If

        ElseIf Not acabamos_de_generar Then
            g2d.Clear(Color.White)

        End If


        g2d = dibuja_rejillas(g2d, acabamos_de_generar)
        g2d = dibuja_speakers(g2d, acabamos_de_generar)

        g2d = dibuja_microfonos(g2d, acabamos_de_generar)
        g2d.Dispose()

        ' The new bitmap is assigned before the old one is disposed, so the control never holds a
        ' disposed image.
        Dim imagen_anterior As Image = Me.Image
        Me.Image = bmp
        If imagen_anterior IsNot Nothing Then imagen_anterior.Dispose()

    End Sub

    ''' <summary>
    ''' Negative delta zooms out, positive zooms in, zero changes nothing; all three redraw without
    ''' the simulation.
    ''' </summary>
    Private Sub supermousewheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel

        If e.Delta < 0 Then

            vision.zoomout()

        ElseIf e.Delta > 0 Then

            vision.zoomin()

        End If

        DIBUJA_EL_MUNDO(False, False)
    End Sub

End Class
