Imports System.Linq
Imports System.Windows.Forms

Public Class SpeakerControlTests

    <Fact>
    Public Sub NewSpeakerFromMainWindowPlacesItsRowAndItsXMovesTheSpeakerAndTheSplAtAMic()
        Dim ventana As Global.Direct.direct = ventanaPrincipal()
        Dim project As Projecto = acceso.project
        ' Button4 adds a speaker. Its row is the one whose jSelect text is the new count, and Find
        ' with False searches only each row's direct children.
        buscar(Of Button)(ventana, "Button4").PerformClick()
        Dim n As Integer = project.numeroDeSpeakers
        Dim lista As Control = buscar(Of Panel)(ventana, "panel_speakers_location")
        Dim fila As Control = lista.Controls.Cast(Of Control)().Single(Function(p) p.Controls.Find("jSelect", False)(0).Text = n.ToString)

        buscar(Of CheckBox)(fila, "jOn").Checked = True
        ' The project decides which speakers count before any SPL is computed.
        project.autorizacionDeCajas()
        Dim splAntes As Double = project.calculaSPLPonderado(project.mic(1).image.ubicacion, Config.probeTipoDePonderacion)
        buscar(Of NumericUpDown)(fila, "jX").Value = 5
        Dim splDespues As Double = project.calculaSPLPonderado(project.mic(1).image.ubicacion, Config.probeTipoDePonderacion)

        ' Typed values are stored multiplied by Config.unidad_de_medida, so with a factor of 2 the
        ' 5 becomes 10.
        Assert.Equal(5.0 * Config.unidad_de_medida, CDbl(project.speaker(n).forma.getUbicacionX), 6)
        Assert.NotEqual(splAntes, splDespues)
    End Sub

    <Fact>
    Public Sub GlobalCrossoverReachesEverySpeakerThatUsesIt()
        Dim project As Projecto = proyectoNuevo()
        ' VB arrays take an upper bound, so this has numeroDeSpeakers + 1 slots and slot 0 stays
        ' unused.
        Dim ganancia1k(project.numeroDeSpeakers) As Double
        For i = 1 To project.numeroDeSpeakers
            ' Constants are recomputed before entry 18 of constante_gain is read.
            project.speaker(i).calcula_constantes_para_generador(False)
            ganancia1k(i) = project.speaker(i).constante_gain(18)
        Next

        ventanaPrincipal().GlobalCrossoverToolStripMenuItem.PerformClick()
        Dim dialogo As Dialogo_globalCrossover = formas.Dialogo_globalCrossover
        ' Setting Value raises the control's change handler, which writes the project's shared
        ' crossover.
        buscar(Of NumericUpDown)(dialogo, "jFrecuencia").Value = 1000

        Assert.Equal(1000.0, CDbl(project.getCrossover.getFreq_de_corte))
        For i = 1 To project.numeroDeSpeakers
            project.speaker(i).calcula_constantes_para_generador(False)
            ' Every speaker must change, because each one uses the global crossover.
            Assert.NotEqual(ganancia1k(i), project.speaker(i).constante_gain(18))
        Next
        dialogo.jFrecuencia.Value = 100
        dialogo.Close()
    End Sub

    <Fact>
    Public Sub DoToSelectedMovesOnlyTheSelectedSpeakers()
        Dim project As Projecto = proyectoNuevo()
        ' Only speaker 2 is selected.
        project.speaker(2).setSelected(True)
        ventanaPrincipal().DoToSelectedToolStripMenuItem.PerformClick()
        Dim dialogo As Dialogo_doToSelected = formas.Dialogo_doToSelected

        ' With the dialog's starting values, Button1 leaves speaker 2 at X = 1 unit and speakers 1
        ' and 3 at 0.
        buscar(Of Button)(dialogo, "Button1").PerformClick()

        Assert.Equal(1.0 * Config.unidad_de_medida, CDbl(project.speaker(2).forma.getUbicacionX), 6)
        Assert.Equal(0.0, CDbl(project.speaker(1).forma.getUbicacionX))
        Assert.Equal(0.0, CDbl(project.speaker(3).forma.getUbicacionX))
        dialogo.Close()
    End Sub

    <Fact>
    Public Sub LinksListEachModelOfTheSpeakersThatAreOnOnce()
        Dim project As Projecto = proyectoNuevo()
        project.speaker(1).setOn(True)
        project.speaker(2).setOn(True)
        project.speaker(3).setOn(True)
        ' Speakers 1 and 2 share a model and speaker 3 uses model 2. Speaker 4 stays off, so its
        ' model 3 is not listed, which leaves two entries.
        project.speaker(3).setModelo(Models.speakerModel(2))
        project.speaker(4).setModelo(Models.speakerModel(3))

        ventanaPrincipal().LinksToolStripMenuItem.PerformClick()
        Dim dialogo As Dialogo_links = formas.Dialogo_links

        Assert.Equal(2, buscar(Of ListBox)(dialogo, "jLinks").Items.Count)
    End Sub

    <Fact>
    Public Sub ValueTypedWhileControlsAreDisabledWritesNothing()
        Dim project As Projecto = proyectoNuevo()
        ' While this flag is set, values typed into the controls must not reach the project.
        Config.controles_deshabilitados = True

        buscar(Of NumericUpDown)(Controles.c_speaker(1).panelubicacion, "jX").Value = 7
        buscar(Of NumericUpDown)(Controles.c_speaker(1).panelubicacion, "jGain").Value = 3

        Assert.Equal(0.0, CDbl(project.speaker(1).forma.getUbicacionX))
        Assert.Equal(0.0, CDbl(project.speaker(1).getGain))
        ' Config is shared by all tests, so the flag is set back.
        Config.controles_deshabilitados = False
    End Sub
End Class
