''' <summary>
''' Row of controls for one speaker: the Location tab's row (panelubicacion, which holds
''' panelmodelo, panelrotacion and panelprocess) and the Crossover tab's row (panelcrossover).
''' Positions are shown divided by Config.unidad_de_medida and stored multiplied by it.
''' Config.controles_deshabilitados set to True makes every handler exit without writing.
''' </summary>
Public Class Control_Speaker

    Public Shared TIPO_CONTROL_SPEAKER_NORMAL As Integer = 0
    Public Shared TIPO_CONTROL_SPEAKER_FLOTANTE As Integer = 1

    Private speaker As Speakers 'speaker que controla el usuario
    Private numero_de_id As Integer
    Private tipoDeControl As Integer = TIPO_CONTROL_SPEAKER_NORMAL
    Public panelOculto As Panel 'panel donde quedan los paneles de speakers que se quitan

    Sub New()
        InitializeComponent()
        panelOculto = New Panel
        ' Hidden models (the last NUMERO_DE_SPEAKERS_OCULTOS) are not offered, as in the other lists.
        For i As Integer = 1 To Models.numero_de_modelos_speaker - Models.NUMERO_DE_SPEAKERS_OCULTOS
            jModelo.Items.Add(Models.speakerModel(i).getName())
        Next
    End Sub

    ''' <summary>
    ''' Must run before any handler fires, since every handler reads speaker.
    ''' </summary>
    Sub recibe_speaker(ByVal speaker_ As Speakers)
        speaker = speaker_
        numero_de_id = speaker.getId
        jSelect.Text = numero_de_id
        jLabelCrossover.Text = numero_de_id
    End Sub

    ''' <summary>
    ''' A floating control is a second view of a speaker that already has its row, so after each
    ''' change the row is refreshed too.
    ''' </summary>
    Sub setTipoDeControlSpeaker_normal_o_flotante(ByVal tipo As Integer)
        tipoDeControl = tipo
    End Sub

    Sub variacion_en_sistema()
        Manejador.variacion_en_sistema(True)
        If tipoDeControl = TIPO_CONTROL_SPEAKER_FLOTANTE Then Controles.c_speaker(numero_de_id).actualizar()
        Controles.setUltimoControlUtilizadoSpeakers(numero_de_id)
    End Sub

    ''' <summary>
    ''' Fills every control from the speaker while the handlers are suppressed. Horizontal (Z) and
    ''' spin (X) are shown negated, as in Dialogo_modo_ajuste_ubicacion_speaker.
    ''' </summary>
    Sub actualizar()
        Dim bloqueo_actual As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        jOn.Checked = speaker.isOn
        jInv.Checked = speaker.getPolarity
        jX.Value = speaker.forma.getUbicacionX / Config.unidad_de_medida
        jY.Value = speaker.forma.getUbicacionY / Config.unidad_de_medida
        jZ.Value = speaker.forma.getUbicacionZ / Config.unidad_de_medida
        jModelo.Text = speaker.getModel.getName
        jRotacionZ.Value = -speaker.forma.getRotacion_z
        jInclinacionY.Value = speaker.forma.getRotacion_y
        jSpinX.Value = -speaker.forma.getRotacion_x
        jGain.Value = speaker.getGain
        jDelay.Value = speaker.getDelay

        Dim color_original As Color = Me.BackColor
        If speaker.getSolo Then jSolo.BackColor = Color.Red Else jSolo.BackColor = color_original
        If speaker.getMute Then jMute.BackColor = Color.Red Else jMute.BackColor = color_original

        Dim crossover_ As Cross_over = speaker.get_local_crossover
        jCrossoverOn.Checked = speaker.getCrossoverIsOn
        jGlobal.Checked = speaker.isUseGlobalCrossover
        jFrecuencia.Value = crossover_.getFreq_de_corte
        jTipo.SelectedIndex = crossover_.getTipo
        jPendiente.SelectedIndex = crossover_.getOrden
        jSelect.Text = speaker.getId
        jLabelCrossover.Text = speaker.getId
        actualizar_layer()
        Config.controles_deshabilitados = bloqueo_actual
    End Sub

    Sub actualizar_layer()
        Dim dc As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        jLayer.Items.Clear()
        For i = 1 To acceso.project.numeroDeLayers
            jLayer.Items.Add(acceso.project.layer(i).getNombre())
        Next
        jLayer.Text = acceso.project.layer(speaker.getLayer()).getNombre()
        Config.controles_deshabilitados = dc
    End Sub

    Sub setBackgroundColor(ByVal color_ As Color)
        panelubicacion.BackColor = color_
        panelcrossover.BackColor = color_
    End Sub

    Sub actualizarColorDeFondoSegunSeleccionado()
        If speaker.isSelected Then
            setBackgroundColor(Colores.controlBackgroundSeleccionado)
        Else
            setBackgroundColor(Colores.controlBackgroundNormal)
        End If
    End Sub

    ''' <summary>
    ''' The floating window holds both rows, the location row above the crossover row.
    ''' </summary>
    Sub mueveControlesParaFlotar()
        panelubicacion.Parent = jPanelFlotante
        panelubicacion.Left = 0
        panelubicacion.Top = 0
        panelcrossover.Parent = jPanelFlotante
        panelcrossover.Left = 0
        panelcrossover.Top = panelubicacion.Bottom
    End Sub

    ''' <summary>
    ''' Sets the camera to look at the speaker from 20 units in front of it and 5 above, in the
    ''' speaker's own frame (x forward). The view moves there on its next glide.
    ''' </summary>
    Sub irALocate()
        Dim desde As punto3d = speaker.forma.ubicacion
        Dim hacia As New punto3d
        hacia.x = 20
        hacia.z = 5
        hacia = Calculador.rotar_en_x(hacia, speaker.forma.getRotacion_x)
        hacia = Calculador.rotar_en_y(hacia, speaker.forma.getRotacion_y)
        hacia = Calculador.rotar_en_z(hacia, speaker.forma.getRotacion_z)
        hacia.x = hacia.x + desde.x
        hacia.y = hacia.y + desde.y
        hacia.z = hacia.z + desde.z
        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(desde, hacia)
    End Sub

    Private Sub jOn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jOn.CheckedChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.setOn(sender.checked)
        variacion_en_sistema()
    End Sub

    Private Sub jInv_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jInv.CheckedChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.setPolarity(sender.checked)
        variacion_en_sistema()
    End Sub

    Private Sub jX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jX.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.forma.setUbicacion_X(sender.value * Config.unidad_de_medida)
        speaker.forma.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jY_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jY.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.forma.setUbicacion_Y(sender.value * Config.unidad_de_medida)
        speaker.forma.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jZ_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jZ.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.forma.setUbicacion_Z(sender.value * Config.unidad_de_medida)
        speaker.forma.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jModelo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jModelo.SelectedIndexChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.setModelo(Models.getModelByName(jModelo.Text))
        speaker.actualizar_wireframe()
        variacion_en_sistema()
    End Sub

    Private Sub jRotacionZ_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jRotacionZ.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.forma.setRotacion_z(-sender.value)
        speaker.forma.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jInclinacionY_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jInclinacionY.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.forma.setRotacion_y(sender.value)
        speaker.forma.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jSpinX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jSpinX.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.forma.setRotacion_x(-sender.value)
        speaker.forma.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jGain_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jGain.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.setGain(sender.value)
        variacion_en_sistema()
    End Sub

    Private Sub jDelay_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jDelay.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.setDelay(sender.value)
        variacion_en_sistema()
    End Sub

    'BOTONES SOLO Y MUTE: rojo es activo
    Private Sub jSolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jSolo.Click
        If Config.controles_deshabilitados Then Exit Sub
        speaker.setSolo(Not speaker.getSolo)
        If speaker.getSolo Then jSolo.BackColor = Color.Red Else jSolo.BackColor = Me.BackColor
        variacion_en_sistema()
    End Sub

    Private Sub jMute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jMute.Click
        If Config.controles_deshabilitados Then Exit Sub
        speaker.setMute(Not speaker.getMute)
        If speaker.getMute Then jMute.BackColor = Color.Red Else jMute.BackColor = Me.BackColor
        variacion_en_sistema()
    End Sub

    Private Sub jLayer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jLayer.SelectedIndexChanged
        If Config.controles_deshabilitados Then Exit Sub
        ' The list holds layers 1..numeroDeLayers in order, so zero-based index i is layer i + 1.
        speaker.setLayer(jLayer.SelectedIndex + 1)
        variacion_en_sistema()
    End Sub

    'CROSSOVER propio del speaker; con Global se usa el del proyecto
    Private Sub jCrossoverOn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jCrossoverOn.CheckedChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.set_crossover_On(sender.checked)
        variacion_en_sistema()
    End Sub

    Private Sub jGlobal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jGlobal.CheckedChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.setUseGlobalCrossover(sender.checked)
        variacion_en_sistema()
    End Sub

    Private Sub jFrecuencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jFrecuencia.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.setFreqCrossoverPropio(sender.value)
        variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' The items are in the order of the Cross_over constants, so the index is the type or slope.
    ''' </summary>
    Private Sub jTipo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jTipo.SelectedIndexChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.setTipoCrossoverPropio(jTipo.SelectedIndex)
        variacion_en_sistema()
    End Sub

    Private Sub jPendiente_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jPendiente.SelectedIndexChanged
        If Config.controles_deshabilitados Then Exit Sub
        speaker.setOrdenCrossoverPropio(jPendiente.SelectedIndex)
        variacion_en_sistema()
    End Sub

    'SELECCION: con Shift se extiende el rango
    Private Sub jSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jSelect.Click
        Controles.setSelectedControlSpeakers(numero_de_id, (Control.ModifierKeys And Keys.Shift) = Keys.Shift)
    End Sub

    'OPCIONES
    Private Sub jOpciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jOpciones.Click
        ContextMenuStrip1.Show(jOpciones, 0, jOpciones.Height)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        Projecto.copiedSpeaker = numero_de_id
    End Sub

    ''' <summary>
    ''' Copied speaker 0 means nothing copied. Otherwise it must lie in 1..numeroDeSpeakers.
    ''' </summary>
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        If acceso.project.numeroDeSpeakers >= Projecto.copiedSpeaker And Projecto.copiedSpeaker <> 0 Then
            acceso.project.copyPasteSpeaker(Projecto.copiedSpeaker, numero_de_id)
            actualizar()
            variacion_en_sistema()
        End If
    End Sub

    Private Sub PasteToMultipleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToMultipleToolStripMenuItem.Click
        If acceso.project.numeroDeSpeakers >= Projecto.copiedSpeaker And Projecto.copiedSpeaker <> 0 Then
            acceso.project.copyPasteSpeakerMultiple()
            Controles.actualiza_controles_speaker()
            variacion_en_sistema()
        End If
    End Sub

    ''' <summary>
    ''' Resets this speaker and every selected one, then refreshes all rows since others may have
    ''' changed.
    ''' </summary>
    Private Sub ResetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripMenuItem.Click
        speaker.resetSpeaker()
        speaker.actualizar_wireframe()
        acceso.project.resetASpeakersSeleccionados()
        Controles.actualiza_controles_speaker()
        variacion_en_sistema()
    End Sub

    Private Sub LocateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocateToolStripMenuItem.Click
        irALocate()
    End Sub

    ''' <summary>
    ''' Selecting from 0 across 20 characters covers the whole value, so typing replaces it.
    ''' </summary>
    Private Sub jX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles jX.Enter, jY.Enter, jZ.Enter, jRotacionZ.Enter, jInclinacionY.Enter, jSpinX.Enter, jGain.Enter, jDelay.Enter, jFrecuencia.Enter
        sender.Select(0, 20)
    End Sub
End Class
