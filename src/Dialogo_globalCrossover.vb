''' <summary>
''' Edits the project's own crossover (Projecto.getCrossover), which every speaker with "Global"
''' ticked uses. Each change is written into it at once and the system recalculates.
''' </summary>
Public Class Dialogo_globalCrossover

    Public Sub actualizarControles()
        Dim y As Boolean = controles_deshabilitados
        controles_deshabilitados = True
        Dim crossover_ As Cross_over = acceso.project.getCrossover
        jFrecuencia.Value = crossover_.getFreq_de_corte
        jTipo.SelectedIndex = crossover_.getTipo
        jPendiente.SelectedIndex = crossover_.getOrden
        controles_deshabilitados = y
    End Sub

    Private Sub jFrecuencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jFrecuencia.ValueChanged
        If controles_deshabilitados Then Exit Sub
        acceso.project.getCrossover.setFreq_de_corte(sender.value)
        variacion_en_sistema(True)
    End Sub

    ''' <summary>
    ''' The items are in the order of the Cross_over constants, so the index is the type or slope.
    ''' </summary>
    Private Sub jTipo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jTipo.SelectedIndexChanged
        If controles_deshabilitados Then Exit Sub
        acceso.project.getCrossover.setType(jTipo.SelectedIndex)
        variacion_en_sistema(True)
    End Sub

    Private Sub jPendiente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jPendiente.SelectedIndexChanged
        If controles_deshabilitados Then Exit Sub
        acceso.project.getCrossover.setOrden(jPendiente.SelectedIndex)
        variacion_en_sistema(True)
    End Sub
End Class
