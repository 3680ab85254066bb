''' <summary>
''' Edits the SPL range of the bars and of the colour maps. Every change repaints the bars and
''' recalculates the views through Manejador.variacion_en_BARRA_spl.
''' </summary>
Public Class Dialogo_BarraSPL

    Public Sub actualizarControles()
        Dim y As Boolean = controles_deshabilitados
        inhabilitarControles()
        jMaximoBarras.Value = maximoSplParaBarras
        jMinimoBarras.Value = minimoSplParaBarras
        jMinimoColores.Value = minimoSplParaColores
        jRangoColores.Value = rangoDinamicoParaListaDeColoresSPL
        jRedondear.Checked = redondearAMultiploDB
        jMultiplo.Value = multiplodBParaRedondear
        controles_deshabilitados = y
    End Sub

    ''' <summary>
    ''' With rounding on, the levels go to the nearest multiple of multiplodBParaRedondear; the
    ''' dynamic range is a span and is kept as given.
    ''' </summary>
    Private Function redondea(ByVal nivel As Double) As Double
        If Not redondearAMultiploDB Then Return nivel
        Return Math.Round(nivel / multiplodBParaRedondear) * multiplodBParaRedondear
    End Function

    Private Sub cambio_en_controles(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jMaximoBarras.ValueChanged, jMinimoBarras.ValueChanged, jMinimoColores.ValueChanged, jRangoColores.ValueChanged, jRedondear.CheckedChanged, jMultiplo.ValueChanged
        If controles_deshabilitados Then Exit Sub
        redondearAMultiploDB = jRedondear.Checked
        multiplodBParaRedondear = jMultiplo.Value
        maximoSplParaBarras = redondea(jMaximoBarras.Value)
        minimoSplParaBarras = redondea(jMinimoBarras.Value)
        minimoSplParaColores = redondea(jMinimoColores.Value)
        rangoDinamicoParaListaDeColoresSPL = jRangoColores.Value
        ' Shows the rounded values.
        actualizarControles()
        Manejador.variacion_en_BARRA_spl()
    End Sub

    Private Sub jDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jDefault.Click
        FuncionesGlobales.resetBarrasSpl()
        actualizarControles()
    End Sub
End Class
