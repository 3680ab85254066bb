''' <summary>
''' Jobs of the main window tried as a user does them: the New buttons of the Mics and Audiences
''' tabs, the speaker row, the Actions menu, the unit button, the resolution lists, the signal type
''' list and Undo.
''' </summary>
Public Class JobsSpeakersAndUnitsTests

    ''' <summary>
    ''' File > New, then speaker 1 on, facing mic 1 (on).
    ''' </summary>
    Private Shared Function nuevo() As Projecto
        Dim project As Projecto = proyectoNuevo()
        project.speaker(1).setOn(True)
        project.mic(1).setOn(True)
        ' Refreshes every row in Controles from the project, so the speaker and mic rows already
        ' show the two switches just set when a test reads or drives them.
        Controles.actualiza_controles()
        Return project
    End Function

    <Fact>
    Public Sub NewMicButtonAddsAMicWithItsRowInTheMicsTab()
        Dim ventana As Global.Direct.direct = ventanaPrincipal()
        Dim project As Projecto = nuevo()
        ' The count is taken before the click, so the new mic is expected at index n + 1. For
        ' example, with 4 mics the row checked is c_mic(5).
        Dim n As Integer = project.numeroDeMics
        ventana.TabControl1.SelectedTab = ventana.TabPage6

        ventana.Button3.PerformClick()

        Assert.Equal(n + 1, project.numeroDeMics)
        ' Assert.Same on the parent shows that the new row was built and placed in the Mics tab's
        ' location panel, not only counted in the project.
        Assert.Same(ventana.panel_mics_location, Controles.c_mic(n + 1).panelUbicacion.Parent)
        ventana.TabControl1.SelectedTab = ventana.TabPage1
    End Sub

    <Fact>
    Public Sub NewAudienceButtonAddsAPlaneWithItsRowInTheAudiencesTab()
        Dim ventana As Global.Direct.direct = ventanaPrincipal()
        Dim project As Projecto = nuevo()
        Dim n As Integer = project.numeroDePlanos
        ventana.TabControl1.SelectedTab = ventana.TabPage2

        ventana.Button1.PerformClick()

        Assert.Equal(n + 1, project.numeroDePlanos)
        ' As for mics, the row of plane n + 1 must sit in the Audiences tab's location panel.
        Assert.Same(ventana.panel_audiences_location, Controles.c_audiencia(n + 1).panel_de_ubicacion.Parent)
        ventana.TabControl1.SelectedTab = ventana.TabPage1
    End Sub

    <Fact>
    Public Sub ModelListOfTheRowGivesTheSpeakerThatModel()
        Dim project As Projecto = nuevo()
        ' The level read before the change lets the last assertion show that the model switch
        ' reached the level calculation.
        Dim splAntes As Double = splEnMic(project)

        ' The list is 0-based and Models.speakerModel is read from 1, so index 2 is expected to
        ' give speakerModel(3).
        Controles.c_speaker(1).jModelo.SelectedIndex = 2

        Assert.Equal(Models.speakerModel(3).getName, project.speaker(1).getModel.getName)
        Assert.NotEqual(splAntes, splEnMic(project))
    End Sub

    <Fact>
    Public Sub RotationsOfTheRowTurnTheSpeakerAwayFromTheMic()
        Dim project As Projecto = nuevo()

        ' The row's values reach the speaker with rotation z and spin x negated (30 becomes -30
        ' and 5 becomes -5), while inclination y passes unchanged (10 stays 10).
        Controles.c_speaker(1).jRotacionZ.Value = 30
        Controles.c_speaker(1).jInclinacionY.Value = 10
        Controles.c_speaker(1).jSpinX.Value = 5
        ' The result is discarded; the call runs the level calculation that sets angulo_yaw, which
        ' the last assertion reads.
        splEnMic(project)

        ' A 30 degree turn keeps the yaw at least 20 degrees from straight ahead on either side,
        ' hence the range 20 to 340.
        Assert.Equal(-30.0, CDbl(project.speaker(1).forma.getRotacion_z), 6)
        Assert.Equal(10.0, CDbl(project.speaker(1).forma.getRotacion_y), 6)
        Assert.Equal(-5.0, CDbl(project.speaker(1).forma.getRotacion_x), 6)
        ' The angle at which the speaker sees the mic, as the level calculation takes it.
        Assert.InRange(CDbl(project.speaker(1).forma.angulo_yaw), 20.0, 340.0)
    End Sub

    <Fact>
    Public Sub GainOfTheRowRaisesTheSplAtAMicByAsMuch()
        Dim project As Projecto = nuevo()
        Dim splAntes As Double = splEnMic(project)

        Controles.c_speaker(1).jGain.Value = 6

        Assert.Equal(6.0, CDbl(project.speaker(1).getGain))
        ' Gain adds in dB, so the level rises by the same amount. For example, 90.0 at the mic
        ' becomes 96.0, checked to one decimal.
        Assert.Equal(splAntes + 6, splEnMic(project), 1)
    End Sub

    <Fact>
    Public Sub DelayOfTheRowChangesTheSumOfTwoSpeakersAtAMic()
        Dim project As Projecto = nuevo()
        ' With one speaker a delay only shifts the arrival. With a second speaker on, the delay
        ' changes how the two arrivals add at the mic.
        project.speaker(2).setOn(True)
        Dim splAntes As Double = splEnMic(project)

        Controles.c_speaker(2).jDelay.Value = 1

        Assert.Equal(1.0, CDbl(project.speaker(2).getDelay))
        Assert.NotEqual(splAntes, splEnMic(project))
    End Sub

    <Fact>
    Public Sub OwnCrossoverOfTheRowFiltersTheSpeaker()
        Dim project As Projecto = nuevo()
        Dim fila As Control_Speaker = Controles.c_speaker(1)
        ' Unchecking jGlobal makes the speaker use its own crossover, the one jFrecuencia edits.
        ' The generator constants are computed before and after the change so entry 18 can be
        ' compared.
        fila.jGlobal.Checked = False
        project.speaker(1).calcula_constantes_para_generador(False)
        Dim ganancia1k As Double = project.speaker(1).constante_gain(18)

        fila.jFrecuencia.Value = 1000

        Assert.Equal(1000.0, CDbl(project.speaker(1).get_local_crossover.getFreq_de_corte))
        ' The constants are recomputed so that the comparison uses values derived from the new
        ' 1000 Hz cutoff.
        project.speaker(1).calcula_constantes_para_generador(False)
        Assert.NotEqual(ganancia1k, project.speaker(1).constante_gain(18))
    End Sub

    <Fact>
    Public Sub SoloAndMuteOfTheRowAndClearSoloMuteOfTheActionsMenu()
        Dim ventana As Global.Direct.direct = ventanaPrincipal()
        Dim project As Projecto = nuevo()
        project.speaker(2).setOn(True)
        Dim fila As Control_Speaker = Controles.c_speaker(1)
        ' Baseline with both speakers sounding. Soloing speaker 1 removes speaker 2 from the sum,
        ' so splSolo must be lower.
        Dim splAmbos As Double = splEnMic(project)

        fila.jSolo.PerformClick()
        Assert.True(project.speaker(1).getSolo)
        Dim splSolo As Double = splEnMic(project)
        ' Solo is cleared before Mute is tried, so the mute check starts with no solo set.
        ventana.ClearSoloToolStripMenuItem.PerformClick()
        fila.jMute.PerformClick()
        Assert.True(project.speaker(1).getMute)
        ventana.ClearMuteToolStripMenuItem.PerformClick()

        Assert.True(splSolo < splAmbos)
        Assert.False(project.speaker(1).getSolo)
        Assert.False(project.speaker(1).getMute)
        ' After both clears, the level returns to the two-speaker baseline to 6 decimals, and the
        ' solo button no longer shows red.
        Assert.Equal(splAmbos, splEnMic(project), 6)
        Assert.NotEqual(Color.Red, fila.jSolo.BackColor)
    End Sub

    <Fact>
    Public Sub AllSpeakersOnAndOffOfTheActionsMenu()
        Dim ventana As Global.Direct.direct = ventanaPrincipal()
        Dim project As Projecto = nuevo()

        ' The last speaker index is checked in both the project and its row's jOn box, which
        ' covers the far end of the list.
        ventana.AllSpeakersOnToolStripMenuItem.PerformClick()
        Assert.True(project.speaker(project.numeroDeSpeakers).isOn)
        Assert.True(Controles.c_speaker(project.numeroDeSpeakers).jOn.Checked)

        ' Levels are computed once so mic 1's readout holds a number before the speakers go off.
        splEnMic(project)
        ' CheckBox1 is checked only around the Off click and the read of the readout, then
        ' unchecked so later tests find it off. With every speaker off, the readout is expected to
        ' show "-".
        ventana.CheckBox1.Checked = True
        ventana.AllSpeakersOffToolStripMenuItem.PerformClick()
        Dim enMic As String = Controles.c_mic(1).TextBox1.Text
        ventana.CheckBox1.Checked = False
        Assert.False(project.speaker(1).isOn)
        Assert.False(Controles.c_speaker(1).jOn.Checked)
        Assert.Equal("-", enMic)
    End Sub

    <Fact>
    Public Sub AllAudiencesOnAndOffOfTheActionsMenu()
        Dim ventana As Global.Direct.direct = ventanaPrincipal()
        Dim project As Projecto = nuevo()

        ventana.AllAudiencesOnToolStripMenuItem.PerformClick()
        Assert.True(project.plano(project.numeroDePlanos).isOn)
        Assert.True(Controles.c_audiencia(project.numeroDePlanos).jOn.Checked)

        ventana.AllAudiencesOffToolStripMenuItem.PerformClick()
        Assert.False(project.plano(1).isOn)
        Assert.False(Controles.c_audiencia(1).jOn.Checked)
    End Sub

    <Fact>
    Public Sub FeetMetersButtonShowsTheRowsInFeetAndBack()
        Dim ventana As Global.Direct.direct = ventanaPrincipal()
        Dim project As Projecto = nuevo()
        ' 3.048 m is exactly 10 ft (one foot is 0.3048 m), so the feet view of jX must read 10.
        project.speaker(1).forma.setUbicacion_X(3.048)
        Controles.actualiza_controles()

        ' The first click switches to feet, and the unit is read before the second click switches
        ' back. The round trip must return jX to exactly 3.048.
        ventana.ButtonFeetMeters.PerformClick()
        Dim enPies As Decimal = Controles.c_speaker(1).jX.Value
        Dim unidad As Double = Config.unidad_de_medida
        ventana.ButtonFeetMeters.PerformClick()

        Assert.Equal(Config.PIE, unidad)
        Assert.Equal(10D, enPies)
        Assert.Equal("meters", ventana.ButtonFeetMeters.Text)
        Assert.Equal(3.048D, Controles.c_speaker(1).jX.Value)
    End Sub

    <Fact>
    Public Sub ResolutionListsOfPreferencesSetTheGridWidths()
        Dim project As Projecto = nuevo()
        ' Audience 1 is switched on so its grid exists, and its number of cells along x is counted
        ' before the change.
        project.plano(1).setOn(True)
        Dim celdas As Integer = project.plano(1).malla.numero_de_x
        ventanaPrincipal().PreferencesToolStripMenuItem.PerformClick()
        Dim dialogo As Dialogo_preferencias = formas.Dialogo_preferencias
        Dim auto As Integer = dialogo.ComboBoxResolucionAuto.SelectedIndex
        Dim hd As Integer = dialogo.ComboBoxResolucionHD.SelectedIndex

        ' The Config constants serve as list indices, and the asserts expect grid widths of 0.5
        ' and 1.0. A narrower cell puts more cells across the same plane.
        dialogo.ComboBoxResolucionAuto.SelectedIndex = Config.RESOLUTION_LOW_05M
        dialogo.ComboBoxResolucionHD.SelectedIndex = Config.RESOLUTION_HI_1M

        Assert.Equal(0.5, Config.Ancho_de_cuadrilatero)
        Assert.Equal(1.0, Config.Ancho_de_cuadrilatero_HD)
        Assert.True(project.plano(1).malla.numero_de_x > celdas)
        dialogo.ComboBoxResolucionAuto.SelectedIndex = auto
        dialogo.ComboBoxResolucionHD.SelectedIndex = hd
        dialogo.Close()
    End Sub

    <Fact>
    Public Sub SignalTypeListOfTheMainWindowChangesTheLevels()
        Dim ventana As Global.Direct.direct = ventanaPrincipal()
        Dim project As Projecto = nuevo()
        Dim splMedio As Double = splEnMic(project)

        ' Peak is expected to read 15 dB above the first reading, for example 85.0 becoming 100.0,
        ' to one decimal. The list is then set back to the SPECTED flag, and Config.SignalType
        ' must follow it.
        ventana.signalTypeCombo.SelectedIndex = Config.SIGNAL_TYPE_PEAK_FLAG
        Dim splPico As Double = splEnMic(project)
        ventana.signalTypeCombo.SelectedIndex = Config.SIGNAL_TYPE_SPECTED_FLAG

        Assert.Equal(splMedio + 15, splPico, 1)
        Assert.Equal(Config.SIGNAL_TYPE_SPECTED_FLAG, Config.SignalType)
    End Sub

    <Fact>
    Public Sub UndoOfTheEditMenuTakesBackTheLastChange()
        Dim ventana As Global.Direct.direct = ventanaPrincipal()
        Dim project As Projecto = nuevo()
        ' A speaker added with the Speakers tab's New button starts the history again.
        ventana.Button4.PerformClick()
        ' The new speaker is the last one, so n is both the count and its index.
        Dim n As Integer = project.numeroDeSpeakers
        ' Two changes make two history states. The first Undo returns to 3 in both the project and
        ' the row, and the second returns to the starting gain of 0.
        Controles.c_speaker(n).jGain.Value = 3
        Controles.c_speaker(n).jGain.Value = 5

        ventana.UndoToolStripMenuItem.PerformClick()
        Assert.Equal(3.0, CDbl(project.speaker(n).getGain))
        Assert.Equal(3D, Controles.c_speaker(n).jGain.Value)
        ventana.UndoToolStripMenuItem.PerformClick()
        Assert.Equal(0.0, CDbl(project.speaker(n).getGain))
        ' A project holds up to 300 speakers, and the history keeps them all: a file of 201 opens.
        For i As Integer = n + 1 To 201
            ' Slots n + 1 to 201 are filled with new speakers so the saved file holds 201 of them.
            project.speaker(i) = New Speakers(i)
        Next
        project.numeroDeSpeakers = 201
        Dim ruta As String = IO.Path.GetTempFileName()
        ' The FileOk handler is called directly with a dialog that carries the path, so the file
        ' is written with no dialog shown.
        ventana.GuardaProyectoDirect_FileOk(New SaveFileDialog With {.FileName = ruta}, New System.ComponentModel.CancelEventArgs)
        ' The count is set back to n before opening, so the 201 speakers in memory afterwards come
        ' from the file.
        project.numeroDeSpeakers = n
        ventana.AbreProyectoDirect_FileOk(New OpenFileDialog With {.FileName = ruta}, New System.ComponentModel.CancelEventArgs)
        Controles.c_speaker(201).jGain.Value = 2
        ' Undo returning speaker 201 to gain 0 shows that the history saved after opening includes
        ' that speaker.
        ventana.UndoToolStripMenuItem.PerformClick()
        Assert.Equal(0.0, CDbl(project.speaker(201).getGain))
    End Sub

    <Fact>
    Public Sub UndoGoesBackThroughTheLastTenStatesOnlyAndThenStops()
        Dim ventana As Global.Direct.direct = ventanaPrincipal()
        Dim project As Projecto = nuevo()
        ' Twelve changes give gains 1 to 12. Ten kept states hold 3 to 12, so undo stops at 3
        ' after nine steps, and the last three clicks change nothing.
        For ganancia As Integer = 1 To 12
            Controles.c_speaker(1).jGain.Value = ganancia
        Next

        For i As Integer = 1 To 12
            ventana.UndoToolStripMenuItem.PerformClick()
        Next

        Assert.Equal(3.0, CDbl(project.speaker(1).getGain))
    End Sub
End Class
