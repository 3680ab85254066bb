Imports System.Drawing
Imports System.Windows.Forms
Imports Direct.Manejadores

Public Class ViewsTests

    ''' <summary>
    ''' Every test that draws calls this first. It creates the main window through
    ''' ventanaPrincipal() and then resets the shared Config values, because other tests change them
    ''' (for example to 100–160 dB). The bars then span 70 to 130 dB and rounding is off, so pixel
    ''' colours can be predicted.
    ''' </summary>
    Private Shared Sub Iniciar()
        ventanaPrincipal()
        Config.minimoSplParaColores = 70
        Config.rangoDinamicoParaListaDeColoresSPL = 60
        Config.minimoSplParaBarras = 70
        Config.maximoSplParaBarras = 130
        Config.redondearAMultiploDB = False
    End Sub

    ''' <summary>
    ''' Returns the bitmap held by the bar's jBarra control, which is what PintaBarraSpl paints
    ''' into.
    ''' </summary>
    Private Shared Function Barra(b As BarraSpl) As Bitmap
        Return b.jBarra.Image
    End Function

    <Fact>
    Public Sub FrequencyResponseDrawsTheCurveOfAMicForASpeaker()
        Iniciar()
        Dim p As Projecto = proyectoNuevo()
        p.speaker(1).estado = True
        p.mic(1).estado = True
        ' Moves the mic's image to x = 10, and the response is taken at that placement.
        p.mic(1).image.setUbicacion_X(10)

        ' Window > New FR opens it as the last window the main window owns.
        ventanaPrincipal().NewFRToolStripMenuItem.PerformClick()
        Dim ventana As Form = ventanaPrincipal().OwnedForms.Last()
        Dim respuesta As Respuesta_de_frecuencia = ventana.Controls.OfType(Of Respuesta_de_frecuencia)().Single()

        Dim colorMic As Integer = Color.FromArgb(p.mic(1).colorR, p.mic(1).colorG, p.mic(1).colorB).ToArgb
        ' Counts the columns from x = 60 to the right edge where any pixel, above the bottom 30
        ' rows, has the mic's colour. The left 60 columns and the bottom 30 rows are never
        ' checked.
        Dim columnas As Func(Of Integer) = Function()
                                               Dim bmp As Bitmap = respuesta.visor.Image
                                               Return Enumerable.Range(60, bmp.Width - 60).Count(Function(x) Enumerable.Range(0, bmp.Height - 30).Any(Function(y) bmp.GetPixel(x, y).ToArgb = colorMic))
                                           End Function
        Dim conSpeaker As Integer = columnas()
        ' The speaker's layer switched off: the speaker no longer sounds, at the mic nor in its curve.
        p.speaker(1).setLayer(2)
        p.layer(2).setOn(False)
        ' The second count is taken only after this call. Without it, the earlier image would
        ' still be in the visor.
        Manejador.variacion_en_sistema(False)
        Dim sinSpeaker As Integer = columnas()
        ' The layer is switched back on and the window closed before the asserts, so a failing
        ' assertion does not leave the shared project changed for later tests.
        p.layer(2).setOn(True)
        ventana.Close()
        ' The live curve must cover more than half the visor's width; with the speaker's layer
        ' off, no column may show it.
        Assert.True(conSpeaker > respuesta.visor.Width / 2)
        Assert.Equal(0, sinSpeaker)
    End Sub

    <Fact>
    Public Sub RecordedResponseOfTheMicRowShowsUnderTheLiveOneWhileItsBoxIsTicked()
        Iniciar()
        Dim ventana As direct = ventanaPrincipal()
        Dim p As Projecto = proyectoNuevo()
        p.mic(1).setOn(True)
        Controles.c_speaker(1).jOn.Checked = True
        ventana.TabControl1.SelectedTab = ventana.TabPage6
        Dim fila As Control_Microfono = Controles.c_mic(1)
        Dim visor As visor_de_respuesta_de_frecuencia = ventana.respuestaInicial.visor
        Dim colorMic As Integer = Color.FromArgb(p.mic(1).colorR, p.mic(1).colorG, p.mic(1).colorB).ToArgb
        ' With a 400-pixel visor this gives column 300, where both curves are sampled.
        Dim x As Integer = visor.Width * 3 \ 4
        ' Finds the row that absisa maps the level to and checks whether the pixel at column x on
        ' that row has the mic's colour.
        Dim enFila As Func(Of Double, Boolean) = Function(nivel) CType(visor.Image, Bitmap).GetPixel(x, CInt(visor.vision.absisa(nivel))).ToArgb = colorMic

        ' Records the mic's current curve before the gain changes, so the recorded and live curves
        ' can be told apart.
        fila.jGrabaMemoria.PerformClick()
        ' A gain of 6 should raise the live curve 6 dB above the recorded one, so both levels are
        ' expected at column x.
        Controles.c_speaker(1).jGain.Value = 6
        ' ordenada_invertida turns column x back into a frequency, and the recorded curve gives
        ' its level at that frequency.
        Dim grabado As Double = p.mic(1).memoriaCurvaNormal.nivel_en(visor.vision.ordenada_invertida(x))
        Dim vistos() As Boolean = {enFila(grabado), enFila(grabado + 6)}
        fila.jCheckMuestraFRGrabada.Checked = False
        Dim oculto As Boolean = enFila(grabado)
        fila.jCheckMuestraFRGrabada.Checked = True
        Dim deNuevo As Boolean = enFila(grabado)
        ' The box and tab are reset before the asserts so the shared window is left as it was
        ' found.
        fila.jCheckMuestraFRGrabada.Checked = False
        ventana.TabControl1.SelectedTab = ventana.TabPage1

        Assert.Equal({True, True}, vistos)
        Assert.False(oculto)
        Assert.True(deNuevo)
    End Sub

    <Fact>
    Public Sub FrequencyResponseMappingPutsOneKilohertzAndALevelWhereTheAxisSays()
        ' No Iniciar call here: a standalone visor is enough to check the axis mapping.
        Dim visor As New visor_de_respuesta_de_frecuencia
        visor.vision.ancho_de_canvas = 500
        visor.vision.alto_de_canvas = 300
        ' 20 Hz to 16 kHz across: 1 kHz lies at ln(50) / ln(800) of the width.
        Dim x As Double = 500 * Math.Log(1000 / 20) / Math.Log(16000 / 20)
        Assert.Equal(1000.0, visor.vision.ordenada_invertida(x), 6)
        ' 80 to 130 dB up the height: 105 dB in the middle, and the label there reads 105.
        Assert.Equal(150.0, visor.vision.absisa(105), 6)
        Assert.Equal(105.0, visor.vision.absisa_invertida(150))
    End Sub

    <Fact>
    Public Sub PlanViewFillsEachCellOfTheMapWithOneColour()
        Iniciar()
        proyectoNuevo().speaker(1).setOn(True)
        ' crea_new_2d_plan is not public, so it is invoked by reflection, as the menu would.
        GetType(Global.Direct.direct).GetMethod("crea_new_2d_plan", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ventanaPrincipal(), Nothing)
        ' Takes the plan view stored at the index Manejador keeps in numero_de_soundField2d_plan.
        Dim v As SoundField2d_planview = Manejador.soundField2d_plan(Manejador.numero_de_soundField2d_plan)
        v.DIBUJA_EL_MUNDO(False, False)
        ' The Graphics draws on a throwaway bitmap; the map that is checked is read from v.Image
        ' afterwards.
        Using g As Graphics = Graphics.FromImage(New Bitmap(v.Width, v.Height))
            v.genera_simulacion_conlockbits(g, False)
        End Using
        Dim mapa As Bitmap = v.Image
        v.FindForm().Close()
        ' The 5-pixel cell from (10, 10) to (14, 14) takes the colour of its centre throughout.
        Assert.Equal(mapa.GetPixel(12, 12), mapa.GetPixel(10, 10))
        Assert.Equal(mapa.GetPixel(12, 12), mapa.GetPixel(14, 14))
    End Sub

    <Fact>
    Public Sub SplBarRepaintsWithTheChangedRange()
        Iniciar()
        Dim b As New BarraSpl
        b.Size = New Size(30, 300)
        b.PintaBarraSpl()
        ' Column 29 is the bar's last column and row 150 its middle, which is 100 dB on the 70–130
        ' range.
        Dim antes As Integer = Barra(b).GetPixel(29, 150).ToArgb

        Config.minimoSplParaBarras = 100
        Config.maximoSplParaBarras = 160
        b.PintaBarraSpl()

        ' The middle row now shows 130 dB instead of 100 dB.
        Dim despues As Integer = Barra(b).GetPixel(29, 150).ToArgb
        ' On 100–160 the middle gives 160 − 60 × 150 / 300 = 130 dB.
        Assert.Equal(CType(Colores_de_spl.get_color_from_spl(130.0), Color).ToArgb, despues)
        Assert.NotEqual(antes, despues)
    End Sub

    ''' <summary>Config > SPL Color Scale, as the menu opens it.</summary>
    Private Shared Function DialogoDeEscala() As Dialogo_BarraSPL
        ventanaPrincipal().SPLColorsToolStripMenuItem.PerformClick()
        Return formas.Dialogo_BarraSPL
    End Function

    <Fact>
    Public Sub SplScaleDialogChangeReachesTheBars()
        Iniciar()
        Dim dialogo As Dialogo_BarraSPL = DialogoDeEscala()
        ' Setting the spin boxes alone must update Config and repaint the main window's bar; no
        ' other call is made.
        dialogo.jMinimoBarras.Value = 100
        dialogo.jMaximoBarras.Value = 160

        Assert.Equal(160.0, Config.maximoSplParaBarras)
        Dim b As BarraSpl = ventanaPrincipal().contenedorOpenGlInicial.barra
        Dim y As Integer = b.jBarra.Height \ 2
        ' The expected colour is for 160 − 60·y/height. With a 300-pixel bar, y is 150, which
        ' gives 130 dB.
        Assert.Equal(CType(Colores_de_spl.get_color_from_spl(160 - 60.0 * y / b.jBarra.Height), Color).ToArgb, Barra(b).GetPixel(b.jBarra.Width - 1, y).ToArgb)
    End Sub

    <Fact>
    Public Sub SplScaleDialogRoundsLevelsToTheChosenMultiple()
        Iniciar()
        Dim dialogo As Dialogo_BarraSPL = DialogoDeEscala()
        dialogo.jMultiplo.Value = 5
        dialogo.jRedondear.Checked = True
        ' With rounding on and a multiple of 5, an entry of 133 must become 135, both in Config
        ' and in the spin box itself.
        dialogo.jMaximoBarras.Value = 133

        Assert.Equal(135.0, Config.maximoSplParaBarras)
        Assert.Equal(135D, dialogo.jMaximoBarras.Value)
    End Sub
End Class
