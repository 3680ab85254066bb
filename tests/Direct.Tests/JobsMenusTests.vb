Imports System.IO

''' <summary>The Tools, Config and export jobs, each opened from the main window's menus.</summary>
Public Class JobsMenusTests

    <Fact>
    Public Sub WireframeEditorMovesTheDrawing()
        Dim p As Projecto = proyectoNuevo()
        ' A line from (1, 0, 0) to (5, 0, 0) on the Walls layer, so the first point's x starts at
        ' 1.
        p.dibujo.añade_linea(1, 0, 0, 5, 0, 0, "Walls")
        p.dibujo.actualizarPuntos()

        ' Cancel puts the drawing back where it was, also for the next redraw of its points.
        ventanaPrincipal().WireframeEditorToolStripMenuItem.PerformClick()
        buscar(Of NumericUpDown)(formas.dialogo_ModificadorDeWireframe, "jXdelta").Value = 3
        ' Button2 is the cancel of the editor's comment above; Button1 below applies the move.
        buscar(Of Button)(formas.dialogo_ModificadorDeWireframe, "Button2").PerformClick()
        ' The points are worked out again so that a move left behind by the cancel would show up
        ' in p1.x.
        p.dibujo.actualizarPuntos()
        Assert.Equal(1.0, CDbl(p.dibujo.linea(1).p1.x), 6)

        ventanaPrincipal().WireframeEditorToolStripMenuItem.PerformClick()
        buscar(Of NumericUpDown)(formas.dialogo_ModificadorDeWireframe, "jXdelta").Value = 2
        buscar(Of Button)(formas.dialogo_ModificadorDeWireframe, "Button1").PerformClick()

        ' The spinner's 2 is multiplied by Config.unidad_de_medida. With a unit of 1, x goes from
        ' 1 to 3.
        Assert.Equal(1 + 2 * Config.unidad_de_medida, CDbl(p.dibujo.linea(1).p1.x), 6)
    End Sub

    ''' <summary>A 40 x 20 image file, as a floor plan the user imports.</summary>
    Private Shared Function imagenDePrueba() As String
        ' A fixed name in the temp folder, overwritten on each call, so the import test can check
        ' the bare file name.
        Dim ruta As String = Path.Combine(Path.GetTempPath(), "plano_de_sala.png")
        Using b As New Bitmap(40, 20)
            b.Save(ruta, Imaging.ImageFormat.Png)
        End Using
        Return ruta
    End Function

    <Fact>
    Public Sub ImportImageLoadsTheFileAndOpensTheImageEditor()
        Dim p As Projecto = proyectoNuevo()

        ' The file is chosen before the click, since the click itself runs the file dialog and the
        ' import.
        eligeArchivo(imagenDePrueba())
        ventanaPrincipal().XToolStripMenuItem.PerformClick()

        Assert.True(p.textura.texturaIsCargada)
        Assert.Equal("plano_de_sala.png", p.textura.textureFileName)
        ' 40 is the width of the bitmap written by imagenDePrueba.
        Assert.Equal(40, CInt(p.textura.anchoBitmap))
        Assert.True(formas.dialogo_Image_Editor.Visible)
        formas.dialogo_Image_Editor.Close()
        ' A fresh project, so the loaded texture does not stay in the shared project for later
        ' tests.
        proyectoNuevo()
    End Sub

    <Fact>
    Public Sub ImageEditorMovesTheImageAndCoversItWithAnAudience()
        Dim p As Projecto = proyectoNuevo()
        ' The texture is marked as loaded by hand, so the editor opens without going through the
        ' import.
        p.textura.texturePath = imagenDePrueba()
        p.textura.anchoBitmap = 40
        p.textura.largoBitmap = 20
        p.textura.texturaIsCargada = True

        ventanaPrincipal().TextureEditorToolStripMenuItem.PerformClick()
        Dim editor As dialogo_Image_Editor = formas.dialogo_Image_Editor
        buscar(Of NumericUpDown)(editor, "jX").Value = 3
        buscar(Of CheckBox)(editor, "coverCheckbox").Checked = True
        buscar(Of Button)(editor, "Button6").PerformClick()

        ' The 3 typed in jX is scaled by the unit, as in the wireframe editor.
        Assert.Equal(3 * Config.unidad_de_medida, CDbl(p.textura.ubicacion.x), 6)
        Assert.True(p.plano(1).isOn)
        Assert.Equal(CDbl(p.textura.ubicacion.x), CDbl(p.plano(1).ubicacion.x), 6)
        Assert.Equal(CDbl(p.textura.ancho), CDbl(p.plano(1).ancho1), 6)
        ' The audience takes the texture's width as its width and half of it as its length, which
        ' fits the 40 × 20 sides set above.
        Assert.Equal(CDbl(p.textura.ancho) / 2, CDbl(p.plano(1).L), 6)
        proyectoNuevo()
    End Sub

    <Fact>
    Public Sub DoToAudiencesRaisesTheAudiencesOfTheLayer()
        Dim p As Projecto = proyectoNuevo()
        p.plano(1).setOn(True)
        ' The slope is read before the dialog runs, so the assert can show that it went up.
        Dim alfa As Double = p.plano(1).getAlfa

        ventanaPrincipal().DoToAudiencesToolStripMenuItem.PerformClick()
        buscar(Of Button)(formas.Dialogo_DoToAudiences, "Button7").PerformClick()

        Assert.True(p.plano(1).getAlfa > alfa)
        formas.Dialogo_DoToAudiences.Close()
    End Sub

    <Fact>
    Public Sub ImportClusterAddsItsSpeakers()
        Dim p As Projecto = proyectoNuevo()
        Dim antes As Integer = p.numeroDeSpeakers
        Dim modelo As String = Models.speakerModel(2).getName()
        Dim ruta As String = Path.Combine(Path.GetTempPath(), "grupo.dslcluster")
        ' A header, a blank line, a count of 1 and one speaker's fields. The asserts show that
        ' "1,5" (a decimal comma) comes back as z 1.5, -6 as the gain, and modelo as the model's
        ' name.
        File.WriteAllLines(ruta, {"JALMETO_CLUSTER_100", "", "1",
                                  "1", "True", "False", "False", "3", "-2", "1,5", "0", "10", "45", "-6", "2",
                                  modelo, "True", "False", "100", "1", "2", "", "1"})

        eligeArchivo(ruta)
        ventanaPrincipal().ImportClusterToolStripMenuItem.PerformClick()

        ' The imported speaker is appended right after the ones already there.
        Dim s As Speakers = p.speaker(antes + 1)
        Assert.Equal(antes + 1, p.numeroDeSpeakers)
        Assert.True(s.isOn)
        Assert.Equal(1.5, CDbl(s.forma.getUbicacionZ), 6)
        Assert.Equal(-6.0, CDbl(s.getGain))
        Assert.Equal(modelo, s.getModel().getName())
    End Sub

    <Fact>
    Public Sub WeightsAddTheModelsOfTheSpeakersThatAreOn()
        Dim p As Projecto = proyectoNuevo()
        p.speaker(1).setOn(True)
        p.speaker(2).setOn(True)

        ventanaPrincipal().BoxesWeightsToolStripMenuItem.PerformClick()
        buscar(Of Button)(formas.Dialogo_pesos, "Button1").PerformClick()

        Dim kilos As Double = p.speaker(1).modelo.getPesoKg() + p.speaker(2).modelo.getPesoKg()
        Assert.True(kilos > 0)
        ' The expected text is built with the same rounding to one decimal and the same culture's
        ' ToString, so the decimal separator matches the dialog.
        Assert.Equal((Math.Round(kilos * 10) / 10).ToString, buscar(Of Control)(formas.Dialogo_pesos, "jPesoTotalKilos").Text)
        formas.Dialogo_pesos.Close()
    End Sub

    <Fact>
    Public Sub ProjectEditorMovesWhatIsOn()
        Dim p As Projecto = proyectoNuevo()
        p.speaker(1).setOn(True)
        p.mic(1).setOn(True)
        Dim micX As Double = p.mic(1).image.ubicacion.x

        ventanaPrincipal().ProjectEditorToolStripMenuItem.PerformClick()
        buscar(Of Button)(formas.DialogoProjectEditor, "Button1").PerformClick()

        ' Speaker 1 starts at x 0, and Button1 moves it by one unit. Speaker 2 is off, so it stays
        ' at 0.
        Assert.Equal(1.0 * Config.unidad_de_medida, CDbl(p.speaker(1).forma.getUbicacionX), 6)
        Assert.Equal(micX + Config.unidad_de_medida, CDbl(p.mic(1).image.ubicacion.x), 6)
        Assert.Equal(0.0, CDbl(p.speaker(2).forma.getUbicacionX))
        formas.DialogoProjectEditor.Close()
    End Sub

    <Fact>
    Public Sub ExportToSketchupWritesWhatTheImportReadsBack()
        Dim f As direct = ventanaPrincipal()
        Dim p As Projecto = proyectoNuevo()
        p.speaker(1).setOn(True)
        ' The speaker takes its model's mesh when the view draws it.
        Dim caja As MeshDeSpeaker = p.speaker(1).modelo.forma.dibujo
        caja.numeroDeLineas = 1
        caja.linea(1).vertice2.z = 2
        caja.numeroDeTriangulos = 1
        caja.tr(1).p(3).z = 2
        p.plano(1).setOn(True)
        p.plano(1).actualizar_puntos()
        p.dibujo.añade_linea(0, 0, 0, 5, 1, 0, "Walls")
        p.dibujo.actualizarPuntos()
        Dim ruta As String = Path.Combine(Path.GetTempPath(), "sala.danleyskp")
        ' An export left from an earlier run is deleted, so only this export can be read back.
        File.Delete(ruta)

        f.ToolStripMenuItem1.PerformClick()
        ' Without the drawing checked, the wall line would not reach the file and the count of 6
        ' would fail.
        buscar(Of CheckBox)(formas.Dialogo_exportToSketchup, "CheckBoxDrawing").Checked = True
        eligeArchivo(ruta)
        buscar(Of Button)(formas.Dialogo_exportToSketchup, "Button2").PerformClick()
        ' A new project comes before the import, so everything counted below comes from the file.
        proyectoNuevo()
        f.importaModeloSketchup(ruta)
        caja.numeroDeLineas = 0
        caja.numeroDeTriangulos = 0

        ' The speaker's line, the audience's four edges and the drawing's line; the speaker's face.
        Assert.Equal(6, p.dibujo.numero_de_lineas)
        Assert.Equal("Speakers", p.dibujo.linea(1).layer)
        Assert.Equal(2.0, CDbl(p.dibujo.linea(1).p2.z))
        Assert.Equal("Audiences", p.dibujo.linea(5).layer)
        Assert.Equal(5.0, CDbl(p.dibujo.linea(6).p2.x))
        Assert.Equal(1, p.dibujo.mesh.numeroDeTriangulos)
        Assert.Equal(200, CInt(p.dibujo.mesh.tr(1).r))
        proyectoNuevo()
    End Sub

    <Fact>
    Public Sub PreferencesChangeTheUnitEverywhere()
        Dim f As direct = ventanaPrincipal()
        Dim unidad As Double = Config.unidad_de_medida

        f.PreferencesToolStripMenuItem.PerformClick()
        ' Button5 toggles the unit. It is clicked again below, so later tests see the unit they
        ' started with.
        Dim boton As Button = buscar(Of Button)(formas.Dialogo_preferencias, "Button5")
        Dim texto As String = boton.Text
        boton.PerformClick()
        Dim nueva As Double = Config.unidad_de_medida
        Dim guardada As Double = Global.Direct.My.Settings.unidad_de_medida
        ' Both captions are read before the second click puts them back.
        Dim textos() As String = {boton.Text, f.ButtonFeetMeters.Text}
        boton.PerformClick()
        formas.Dialogo_preferencias.Close()

        Assert.NotEqual(unidad, nueva)
        Assert.Equal(nueva, guardada)
        Assert.NotEqual(texto, textos(0))
        Assert.Equal(textos(0), textos(1))
    End Sub

    <Fact>
    Public Sub AirAttenuationLowersTheSplAtAFarMic()
        Dim p As Projecto = proyectoNuevo()
        p.speaker(1).setOn(True)
        p.mic(1).setOn(True)
        ' The mic is set 60 units along x from its default place, so air absorption counts for
        ' something.
        p.mic(1).image.setUbicacion_X(60)
        Dim sinAire As Double = splEnMic(p)

        ventanaPrincipal().AirAttenuationToolStripMenuItem.PerformClick()
        buscar(Of CheckBox)(formas.Dialogo_atenuacionAire, "jAirAttenuation").Checked = True
        Dim conAire As Double = splEnMic(p)
        ' Unchecked before closing, so Config keeps air attenuation off for the other tests.
        buscar(Of CheckBox)(formas.Dialogo_atenuacionAire, "jAirAttenuation").Checked = False
        formas.Dialogo_atenuacionAire.Close()

        Assert.True(conAire < sinAire)
    End Sub

    <Fact>
    Public Sub ShortcutsShowTheirList()
        ventanaPrincipal().ShortcutsToolStripMenuItem.PerformClick()

        Assert.True(formas.Dialogo_shortcuts.Visible)
        Assert.NotEmpty(buscar(Of TextBox)(formas.Dialogo_shortcuts, "TextBox2").Text)
        formas.Dialogo_shortcuts.Close()
    End Sub

    <Fact>
    Public Sub ProbesTurnOnAndChooseTheWeighting()
        ventanaPrincipal().ProbesToolStripMenuItem.PerformClick()
        Dim d As Dialogo_probes = formas.Dialogo_probes
        buscar(Of CheckBox)(d, "jProbeMics").Checked = True
        ' Index 0 is the weighting that the assert expects to be A.
        buscar(Of ComboBox)(d, "jTipoPonderacion").SelectedIndex = 0
        Dim enMics As Boolean = Config.probeOnMics
        Dim ponderacion As Integer = Config.probeTipoDePonderacion
        buscar(Of CheckBox)(d, "jProbeMics").Checked = False
        ' The probe options are set back before the dialog closes, so they do not leak into other
        ' tests.
        buscar(Of ComboBox)(d, "jTipoPonderacion").SelectedIndex = 1
        d.Close()

        Assert.True(enMics)
        Assert.Equal(Constantes.ANCHO_BANDA_PONDERACION_A, ponderacion)
        ' The A-weighted level is the power sum of the nine octave bands, each shifted by its A weight in dB.
        Dim p As Projecto = proyectoNuevo()
        p.speaker(1).setOn(True)
        ' The speakers are authorised before any level is worked out for the new project.
        p.autorizacionDeCajas()
        Dim bandas As Double() = {31, 63, 125, 250, 500, 1000, 2000, 4000, 8000}
        Dim pesosA As Double() = {-39.4, -26.2, -16.1, -8.6, -3.2, 0, 1.2, 1.0, -1.1}
        ' Each band's level plus its A weight is turned into power as 10^(L/10) and summed. For
        ' example, a band at 90 dB at 1 kHz adds 10^9.
        Dim potencia As Double = Enumerable.Range(0, 9).Sum(Function(i) 10 ^ ((CDbl(p.calculaSplLentoPara_R_F(p.mic(1).image.ubicacion, bandas(i), False)) + pesosA(i)) / 10))
        ' The weighted level must be within 0.05 dB of 10·log10 of that sum.
        Assert.InRange(CDbl(p.calculaSPLPonderado(p.mic(1).image.ubicacion, ponderacion)) - 10 * Math.Log10(potencia), -0.05, 0.05)
    End Sub
End Class
