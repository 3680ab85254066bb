' Handles the main form's menus and buttons: switching the screen layout between normal, half,
' full-screen and floating views, opening the editing dialogs, loading a texture image or a
' speaker cluster file, and turning speakers, audiences and mics on or off in bulk. Most handlers
' change the project model and then call variacion_en_sistema, which forwards to Manejador to
' recompute and, by default, store an undo step. Dialog openers save controles_deshabilitados,
' raise it while the dialog is filled and then restore the saved value. Below the form are a
' binary reader and writer for driver models, small data classes and geometry helpers for
' distances and angle conversion.
Imports QuickFont
Imports OpenTK
Imports System.Math
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Text

Partial Public Class direct
    Inherits System.Windows.Forms.Form

    Public proyectoEnTexto As New StringBuilder()
    Public coloresDelDirect As New ConjuntoDeColoresDeDirect
    Dim easterEgg As Integer = 0


    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        manejadorSaveFile()
    End Sub

    ''' <summary>
    ''' Stores the new low-resolution grid width and rebuilds points only for audience planes that
    ''' are on; planes that are off keep their old points until they are next rebuilt. The change is
    ''' then recomputed and saved as an undo step.
    ''' </summary>
    Private Sub cambioResolucionLd(ByVal res As Double)
        Ancho_de_cuadrilatero = res
        For i As Integer = 1 To project.numeroDePlanos
            If project.plano(i).isOn Then
                project.plano(i).actualizar_puntos()
            End If
        Next
        variacion_en_sistema()
    End Sub


    ''' <summary>
    ''' Unlike cambioResolucionLd, only the HD width is stored and no plane points are rebuilt
    ''' before the recompute.
    ''' </summary>
    Private Sub cambioResolucionHd(ByVal res As Double)
        Ancho_de_cuadrilatero_HD = res
        variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' Pass False when the change should not become an undo step. Texture loading, cluster import,
    ''' solo and mute clearing and the SPL checkbox all do this.
    ''' </summary>
    Private Sub variacion_en_sistema(Optional ByVal seDebeGuardarUndo As Boolean = True)
        Manejador.variacion_en_sistema(seDebeGuardarUndo)
    End Sub

    Public Sub New()

        ' Required for Windows Form Designer support
        InitializeComponent()

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        soundField_opengl(1).marca_puntos_2d()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        soundField_opengl(1).setModoDeTrabajo(SoundField_Open_Gl.MODO_AUDIENCIA)
    End Sub


    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        manejadorSaveAs()
    End Sub


    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReportGenerator.Visible = True
    End Sub


    Private Sub VisualizationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisualizationToolStripMenuItem.Click
        irAModoPantallaCompleta()
    End Sub

    ''' <summary>
    ''' Calls irAModoNormal first so every control starts from the normal size and visibility. The
    ''' GL container is then widened to its parent's width less a 10 pixel margin, made 700 high,
    ''' and the panels around it are hidden.
    ''' </summary>
    Private Sub irAModoPantallaCompleta()
        irAModoNormal()
        contenedorOpenGlInicial.Width = contenedorOpenGlInicial.Parent.Width - 10
        contenedorOpenGlInicial.Height = 700

        TabControl1.Visible = False
        respuestaInicial.Visible = False
        Panel3.Visible = False
        contenedorOpenGlInicial.botonReport.Visible = False

    End Sub

    ''' <summary>
    ''' Hides the 3D view and moves the tab controls up to top 50 with a height of 700. new_3d runs
    ''' last, after the layout is set.
    ''' </summary>
    Private Sub irAModoFlotante()

        irAModoNormal()
        contenedorOpenGlInicial.Visible = False
        Panel3.Visible = False
        respuestaInicial.Visible = False
        Dim i, j As Integer
        j = Me.Width
        i = 700
        TabControl1.Top = 50
        TabControl1.Height = i
        TabControlspeakers.Height = i
        panel_speakers_location.Height = i
        panel_speakers_crossover.Height = i


        TabControl3.Height = i

        panel_audiences_location.Height = i

        TabControl2.Height = i
        panel_mics_location.Height = i

        new_3d()

    End Sub


    ''' <summary>
    ''' Same as full screen, but the GL area stays 400 high and TabControl1 stays visible below it.
    ''' </summary>
    Private Sub irAModoHalf()

        irAModoNormal()
        contenedorOpenGlInicial.Width = contenedorOpenGlInicial.Parent.Width - 10
        contenedorOpenGlInicial.Height = 400

        TabControl1.Visible = True
        respuestaInicial.Visible = False
        Panel3.Visible = False
        contenedorOpenGlInicial.botonReport.Visible = False

    End Sub

    ''' <summary>
    ''' Restores the fixed layout: a 635x400 GL area and the tab block at top 433, 317 high. The
    ''' inner location and crossover panels get 317 - 40 = 277 so they fit inside their tab pages.
    ''' </summary>
    Private Sub irAModoNormal()
        contenedorOpenGlInicial.Width = 635
        contenedorOpenGlInicial.Height = 400

        TabControl1.Visible = True

        respuestaInicial.Visible = True
        Panel3.Visible = True
        contenedorOpenGlInicial.botonReport.Visible = True
        contenedorOpenGlInicial.Visible = True
        Panel3.Visible = True
        respuestaInicial.Visible = True

        Dim i, j As Integer
        j = Me.Width
        i = 317
        TabControl1.Top = 433

        TabControl1.Height = i
        TabControlspeakers.Height = i
        panel_speakers_location.Height = i - 40
        panel_speakers_crossover.Height = i - 40


        TabControl3.Height = i

        panel_audiences_location.Height = i - 40

        TabControl2.Height = i
        panel_mics_location.Height = i - 40
    End Sub

    ''' <summary>
    ''' Moves Panel1 of a new contraseña instance into a bare 300x100 form and fills it. The host
    ''' form is also handed to the panel's owner through contenedor. The host is kept on top of
    ''' other windows.
    ''' </summary>
    Private Sub haceAparecerContraseña()
        Dim controles As New contraseña
        controles.Visible = True

        Dim contenedo As New Form()
        contenedo.Width = 300
        contenedo.Height = 100
        controles.Panel1.Parent = contenedo
        controles.Panel1.Dock = DockStyle.Fill
        controles.contenedor = contenedo

        contenedo.TopMost = True
        contenedo.Visible = True

    End Sub


    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click
        irAModoNormal()
    End Sub

    Private Sub HalfScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HalfScreenToolStripMenuItem.Click
        irAModoHalf()
    End Sub

    Private Sub FloatWindowsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FloatWindowsToolStripMenuItem.Click
        irAModoFlotante()
    End Sub

    '### funcion que carga una textura en el software
    Private Sub manejadorOpenFile_textura()
        ' This starting value is replaced by the chosen file before it is used. If the dialog is
        ' cancelled, nothing else in the method runs.
        Dim strFileName As String = "C:\Users\Mivinex\Documents\Visual Studio 2010\Projects\añadir textura\aislando3opengl\87UWVJq.jpg"
        Dim o As New OpenFileDialog
        Dim bitmap1 As Bitmap
        If o.ShowDialog = Windows.Forms.DialogResult.OK Then
            strFileName = o.FileName
            ' Runs before the new path is stored, so it still sees the previous texture's fields.
            texturaReemplazada()
            project.textura.texturePath = strFileName
            project.textura.texturaIsCargada = True


            ' The bitmap is opened only to read its pixel size. It is disposed right away, which
            ' releases the GDI+ lock on the image file.
            bitmap1 = New Bitmap(strFileName)

            project.textura.anchoBitmap = bitmap1.Width
            project.textura.largoBitmap = bitmap1.Height
            bitmap1.Dispose()

            ' Called after the bitmap width and height are stored on the texture.
            project.textura.actualizarPuntos()
            project.textura.textureFileName = Path.GetFileName(strFileName)
            ' A texture load is recomputed without an undo step. The texture editor then opens on
            ' the new image.
            variacion_en_sistema(False)
            nuevaVentanaTextureEditor()

        End If
    End Sub

    ''' <summary>
    ''' controles_deshabilitados is raised while the dialog is filled, so handlers that check it
    ''' (signalTypeCombo's and direct_Resize here) ignore events fired in the meantime. The earlier
    ''' value is restored, not False, so an outer disable stays in force.
    ''' </summary>
    Public Sub nuevaVentanaWireframeEditor()
        Dim estadoDeControlesAntes As Boolean
        estadoDeControlesAntes = controles_deshabilitados
        controles_deshabilitados = True
        dialogo_ModificadorDeWireframe.project = project
        dialogo_ModificadorDeWireframe.setProyecto()
        dialogo_ModificadorDeWireframe.actualizarControles()
        dialogo_ModificadorDeWireframe.Visible = True
        dialogo_ModificadorDeWireframe.TopMost = True
        controles_deshabilitados = estadoDeControlesAntes

    End Sub

    ''' <summary>
    ''' The editor gets the project's texture object itself before actualizarControles and
    ''' inicializar run. Its soundfield view is set up last, after the window is shown.
    ''' </summary>
    Public Sub nuevaVentanaTextureEditor()

        Dim estadoDeControlesAntes As Boolean
        estadoDeControlesAntes = controles_deshabilitados
        controles_deshabilitados = True
        dialogo_Image_Editor.textura = project.textura

        dialogo_Image_Editor.actualizarControles()
        dialogo_Image_Editor.Visible = True

        dialogo_Image_Editor.TopMost = True

        dialogo_Image_Editor.inicializar()
        dialogo_Image_Editor.soundfield.viewParaTextureEditor()
        controles_deshabilitados = estadoDeControlesAntes
    End Sub


    Private Sub WireframeEditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WireframeEditorToolStripMenuItem.Click
        nuevaVentanaWireframeEditor()
    End Sub


    Private Sub XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XToolStripMenuItem.Click
        manejadorOpenFile_textura()
    End Sub


    Private Sub TextureEditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextureEditorToolStripMenuItem.Click
        ' The editor is only opened after a texture has been loaded through
        ' manejadorOpenFile_textura.
        If project.textura.texturaIsCargada Then
            nuevaVentanaTextureEditor()
        Else
            MsgBox("There is no texture loaded")
        End If
    End Sub


    ''' <summary>
    ''' Disables controls through inhabilitarControles, then restores the saved flag after the
    ''' dialog is filled. Setting Owner to the main form keeps the dialog above it and minimizes it
    ''' with it. The dialog handlers that follow use the same pattern.
    ''' </summary>
    Private Sub SPLColorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SPLColorsToolStripMenuItem.Click
        Dim currentCanvasStatus As Boolean
        currentCanvasStatus = controles_deshabilitados
        inhabilitarControles()

        Dialogo_BarraSPL.Visible = True
        Dialogo_BarraSPL.Owner = Me
        Dialogo_BarraSPL.actualizarControles()
        controles_deshabilitados = currentCanvasStatus
    End Sub


    Private Sub PreferencesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferencesToolStripMenuItem.Click
        Dim currentCanvasStatus As Boolean
        currentCanvasStatus = controles_deshabilitados
        inhabilitarControles()
        Dialogo_preferencias.Visible = True
        Dialogo_preferencias.Owner = Me
        Dialogo_preferencias.actualizarControles()
        controles_deshabilitados = currentCanvasStatus
    End Sub


    Private Sub AirAttenuationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AirAttenuationToolStripMenuItem.Click
        Dim currentCanvasStatus As Boolean
        currentCanvasStatus = controles_deshabilitados
        inhabilitarControles()
        Dialogo_atenuacionAire.Visible = True
        Dialogo_atenuacionAire.Owner = Me
        Dialogo_atenuacionAire.actualizarControles()
        controles_deshabilitados = currentCanvasStatus
    End Sub

    Private Sub GlobalCrossoverToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GlobalCrossoverToolStripMenuItem.Click
        Dim currentCanvasStatus As Boolean
        currentCanvasStatus = controles_deshabilitados
        inhabilitarControles()
        Dialogo_globalCrossover.Visible = True
        Dialogo_globalCrossover.Owner = Me
        Dialogo_globalCrossover.actualizarControles()
        controles_deshabilitados = currentCanvasStatus
    End Sub

    ''' <summary>
    ''' Unlike the other dialogs here, the shortcuts dialog is shown without calling
    ''' actualizarControles.
    ''' </summary>
    Private Sub ShortcutsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortcutsToolStripMenuItem.Click
        Dim currentCanvasStatus As Boolean
        currentCanvasStatus = controles_deshabilitados
        inhabilitarControles()
        Dialogo_shortcuts.Visible = True
        Dialogo_shortcuts.Owner = Me
        controles_deshabilitados = currentCanvasStatus
    End Sub


    Private Sub ProbesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProbesToolStripMenuItem.Click
        Dim currentCanvasStatus As Boolean
        currentCanvasStatus = controles_deshabilitados
        inhabilitarControles()
        Dialogo_probes.Visible = True
        Dialogo_probes.Owner = Me
        Dialogo_probes.actualizarControles()
        controles_deshabilitados = currentCanvasStatus
    End Sub


    Private Sub LinksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinksToolStripMenuItem.Click
        Dim currentCanvasStatus As Boolean
        currentCanvasStatus = controles_deshabilitados
        inhabilitarControles()
        Dialogo_links.Visible = True
        Dialogo_links.Owner = Me
        Dialogo_links.actualizarControles()
        controles_deshabilitados = currentCanvasStatus
    End Sub

    Private Sub DoToSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoToSelectedToolStripMenuItem.Click
        muestraDoToSelected()
    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        llamadaAUndo()
    End Sub


    '###################Dialogo para exportar a sketchup ###########################################################################
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        ' If the export dialog is already open, nothing happens, so its state is not reset by
        ' inicializar. Its owner is mainForm, not this form.
        If Dialogo_exportToSketchup.Visible Then
            Exit Sub
        End If
        Dialogo_exportToSketchup.inicializar()
        Dialogo_exportToSketchup.Owner = mainForm
        Dialogo_exportToSketchup.Visible = True
    End Sub


    Private Sub ImportClusterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportClusterToolStripMenuItem.Click
        manejadorImportCluster()
    End Sub

    ''' <summary>
    ''' Reads a text cluster file and appends one speaker per block to the project. The existing
    ''' speakers are left in place.
    ''' </summary>
    Private Sub manejadorImportCluster()

        Dim fDialog As New OpenFileDialog

        fDialog.RestoreDirectory = True
        fDialog.Filter = "Open a Cluster File (*.dslcluster)|*.dslcluster"
        fDialog.FilterIndex = 0
        fDialog.Title = "Open a Cluster File"
        fDialog.RestoreDirectory = True
        fDialog.FileName = ""
        Dim isOn, isMute As Boolean

        If fDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then


            ' The first line must match the cluster header. Otherwise the reader is closed and the
            ' project is left as it was.
            Dim myStreamReader As New IO.StreamReader(fDialog.OpenFile())
            Dim fila As String
            fila = myStreamReader.ReadLine()

            If fila = "JALMETO_CLUSTER_100" Then
                ' The second line is skipped. The third holds the speaker count, which is rounded;
                ' "3" gives three speaker blocks.
                myStreamReader.ReadLine()
                Dim read_speakers_number As Integer
                read_speakers_number = Math.Round(Val(myStreamReader.ReadLine()))
                Dim numero_de_speaker As Integer
                numero_de_speaker = 1
                For j As Integer = 1 To read_speakers_number
                    ' añadeUnSpeaker appends a speaker, so its index is the new numeroDeSpeakers.
                    ' Imported speakers therefore follow the existing ones, and the starting value
                    ' of numero_de_speaker is never used.
                    añadeUnSpeaker()
                    numero_de_speaker = project.numeroDeSpeakers
                    ' Each speaker block is 20 lines in this order: a skipped line, on, mute,
                    ' polarity, X, Y, Z, three rotations, gain, delay, model name, use global
                    ' crossover, crossover on, crossover frequency, type, order, a skipped line,
                    ' and layer.
                    myStreamReader.ReadLine()
                    isOn = myStreamReader.ReadLine()
                    ' A flag line counts as set only when it compares equal to "True" or "true".
                    If isOn = "True" Or isOn.Equals("true") Then
                        project.speaker(numero_de_speaker).estado = True
                    Else
                        project.speaker(numero_de_speaker).estado = False
                    End If
                    isMute = myStreamReader.ReadLine
                    If isMute = "True" Or isMute.Equals("true") Then
                        project.speaker(numero_de_speaker).setMute(True)
                    Else
                        project.speaker(numero_de_speaker).setMute(False)
                    End If
                    isMute = myStreamReader.ReadLine
                    If isMute = "True" Or isMute.Equals("true") Then
                        project.speaker(numero_de_speaker).setPolarity(True)
                    Else
                        project.speaker(numero_de_speaker).setPolarity(False)
                    End If
                    ' Commas are swapped for periods because Val reads only a period as the
                    ' decimal point. For example, "1,5" becomes "1.5" and gives 1.5, while
                    ' Val("1,5") would stop at the comma and give 1.
                    project.speaker(numero_de_speaker).forma.setUbicacion_X(Val(myStreamReader.ReadLine.Replace(",", ".")))
                    project.speaker(numero_de_speaker).forma.setUbicacion_Y(Val(myStreamReader.ReadLine.Replace(",", ".")))
                    project.speaker(numero_de_speaker).forma.setUbicacion_Z(Val(myStreamReader.ReadLine.Replace(",", ".")))
                    project.speaker(numero_de_speaker).forma.setRotacion_x(Val(myStreamReader.ReadLine.Replace(",", ".")))
                    project.speaker(numero_de_speaker).forma.setRotacion_y(Val(myStreamReader.ReadLine.Replace(",", ".")))
                    project.speaker(numero_de_speaker).forma.setRotacion_z(Val(myStreamReader.ReadLine.Replace(",", ".")))
                    project.speaker(numero_de_speaker).setGain(Val(myStreamReader.ReadLine.Replace(",", ".")))
                    project.speaker(numero_de_speaker).setDelay(Val(myStreamReader.ReadLine.Replace(",", ".")))
                    project.speaker(numero_de_speaker).nombre_modelo = myStreamReader.ReadLine()
                    ' The model object is looked up by the name just read. The rest of the
                    ' speaker's data comes from the file.
                    project.speaker(numero_de_speaker).modelo = Models.getModelByName(project.speaker(numero_de_speaker).nombre_modelo)
                    isMute = myStreamReader.ReadLine
                    If isMute = "True" Or isMute.Equals("true") Then
                        project.speaker(numero_de_speaker).setUseGlobalCrossover(True)
                    Else
                        project.speaker(numero_de_speaker).setUseGlobalCrossover(False)
                    End If
                    isMute = myStreamReader.ReadLine
                    If isMute = "True" Or isMute.Equals("true") Then
                        project.speaker(numero_de_speaker).set_crossover_On(True)
                    Else
                        project.speaker(numero_de_speaker).set_crossover_On(False)
                    End If
                    project.speaker(numero_de_speaker).setFreqCrossoverPropio(Val(myStreamReader.ReadLine.Replace(",", ".")))

                    project.speaker(numero_de_speaker).setTipoCrossoverPropio(Val(myStreamReader.ReadLine.Replace(",", ".")))
                    project.speaker(numero_de_speaker).setOrdenCrossoverPropio(Val(myStreamReader.ReadLine.Replace(",", ".")))
                    myStreamReader.ReadLine()
                    ' Solo is always cleared on import, whatever the file holds. The line read
                    ' just before is discarded.
                    project.speaker(numero_de_speaker).setSolo(False)
                    project.speaker(numero_de_speaker).setLayer(Val(myStreamReader.ReadLine))
                    ' The wireframe is rebuilt after position, rotation and model are set, so it
                    ' reflects the imported values.
                    project.speaker(numero_de_speaker).actualizar_wireframe()

                Next
                ' Controls are refreshed once after all blocks are read. The change is recomputed
                ' without an undo step.
                actualiza_controles()
                variacion_en_sistema(False)
            End If
            myStreamReader.Close()
        End If

    End Sub

    Private Sub signalTypeCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles signalTypeCombo.SelectedIndexChanged
        ' Changes made while controls are disabled come from code filling the combo, not from the
        ' user, and are ignored.
        If controles_deshabilitados Then
            Exit Sub
        End If
        setSignalType(signalTypeCombo.SelectedIndex)
        variacion_en_sistema()


    End Sub

    Private Sub BoxesWeightsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoxesWeightsToolStripMenuItem.Click
        muestraDialogoPesosYMedidas()
    End Sub

    ''' <summary>
    ''' Fills the price dialog before showing it and keeps it on top of other windows.
    ''' </summary>
    Private Sub priceToolActive()
        Dialogo_Precios.inicialiar()
        Dialogo_Precios.actualizarControles()
        Dialogo_Precios.Visible = True

        Dialogo_Precios.TopMost = True

    End Sub

    Private Sub ClearSoloToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearSoloToolStripMenuItem.Click
        clearSolo()
    End Sub

    Private Sub ClearMuteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearMuteToolStripMenuItem.Click
        clearMute()
    End Sub


    ''' <summary>
    ''' Clears solo on speakers, audience planes and mics. Each list is walked from index 1 up to
    ''' its count.
    ''' </summary>
    Private Sub clearSolo()
        For i As Integer = 1 To project.numeroDeSpeakers
            project.speaker(i).setSolo(False)
        Next
        For i As Integer = 1 To project.numeroDePlanos
            project.plano(i).setSolo(False)
        Next
        For i As Integer = 1 To project.numeroDeMics
            project.mic(i).setSolo(False)
        Next

        actualiza_controles()
        variacion_en_sistema(False)

    End Sub


    ''' <summary>
    ''' Only speakers are unmuted. Planes and mics are not changed here.
    ''' </summary>
    Private Sub clearMute()
        For i As Integer = 1 To project.numeroDeSpeakers
            project.speaker(i).setMute(False)
        Next
        actualiza_controles()
        variacion_en_sistema(False)

    End Sub

    ''' <summary>
    ''' Unlike clearSolo and clearMute, the bulk on and off handlers call variacion_en_sistema with
    ''' its default, so each one stores an undo step.
    ''' </summary>
    Private Sub AllSpeakersOnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllSpeakersOnToolStripMenuItem.Click
        For i As Integer = 1 To project.numeroDeSpeakers
            project.speaker(i).setOn(True)
        Next
        actualiza_controles()
        variacion_en_sistema()

    End Sub

    Private Sub AllSpeakersOffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllSpeakersOffToolStripMenuItem.Click
        For i As Integer = 1 To project.numeroDeSpeakers
            project.speaker(i).setOn(False)
        Next
        actualiza_controles()
        variacion_en_sistema()


    End Sub

    Private Sub AllAudiencesOnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllAudiencesOnToolStripMenuItem.Click
        For i As Integer = 1 To project.numeroDePlanos
            project.plano(i).setOn(True)
        Next
        actualiza_controles()
        variacion_en_sistema()


    End Sub

    Private Sub AllAudiencesOffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllAudiencesOffToolStripMenuItem.Click
        For i As Integer = 1 To project.numeroDePlanos
            project.plano(i).setOn(False)
        Next
        actualiza_controles()
        variacion_en_sistema()


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Explains that direct SPL is computed as the peak rating less 15 dB.
        MsgBox("SPL readings are dependent on source material and crest factor.  Direct calculations are based on the peak output rating less 15dB, assuming a 15dB crest factor.")
    End Sub

    Private Sub ProjectEditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectEditorToolStripMenuItem.Click

        DialogoProjectEditor.Visible = True
        DialogoProjectEditor.inicializar()

    End Sub

    Private Sub DoToAudiencesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoToAudiencesToolStripMenuItem.Click
        muestraDoToAudiences()
    End Sub

    ''' <summary>
    ''' Scales the layout to the form's size. For a height of 1000: GL area 515, tab top 560, tab
    ''' height 400, inner panels 300. The response panel goes 20 pixels right of the GL area at y
    ''' 80, and Panel3 sits at the same x, at y 30. Resizes are ignored while
    ''' controles_deshabilitados is set.
    ''' </summary>
    Private Sub direct_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If controles_deshabilitados = True Then
            Exit Sub
        End If
        contenedorOpenGlInicial.Height = Me.Height * 0.515
        contenedorOpenGlInicial.Width = Me.Width - respuestaInicial.Width - 50
        TabControl1.Top = Me.Height * (0.5 + 0.06)
        TabControl1.Height = Me.Height * (0.4)
        panel_speakers_location.Height = Me.Height * (0.3)
        panel_speakers_crossover.Height = Me.Height * (0.3)
        panel_audiences_location.Height = Me.Height * (0.3)
        panel_mics_location.Height = Me.Height * (0.3)
        jPanelDeLayers.Height = Me.Height * (0.3)
        Dim buffer As Point
        buffer = New Point(50, 0)
        buffer.X = contenedorOpenGlInicial.Width + 20
        buffer.Y = 80
        respuestaInicial.Location = buffer
        buffer.X = buffer.X
        buffer.Y = 30
        Panel3.Location = buffer
    End Sub

    ''' <summary>
    ''' Turns SPL display in the mic controls on or off and recomputes without an undo step. When
    ''' the box is unchecked, the mic SPL values are reset after the recompute.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim estaPalomo As Boolean = CheckBox1.Checked
        mostrarSplEnControlesMicrofonos = estaPalomo
        variacion_en_sistema(False)
        If estaPalomo = False Then
            resetSplEnMics()
        End If
    End Sub


End Class



Namespace Drivers
''' <summary>
''' Writes and reads a driver model as binary in a fixed layout. The layout is: 8 signature chars, a
''' length-prefixed name, max SPL, 31 frequency reductions, a 31x37x73 pattern block (83,731
''' doubles) and two trailing doubles. Reader and writer must keep the same order and ranges.
''' </summary>
Public Class DriverModelBinaryWriter

    ' Method to save the Model object to a binary file
    Public Shared Sub SaveDriverModel(filePath As String, model As Model, name As String, inches As Integer)
        ' FileMode.Create overwrites any existing file at the path.
        Using fileStream As New FileStream(filePath, FileMode.Create)
            Using writer As New BinaryWriter(fileStream)
                Dim Lname As String
                Lname = name
                Dim inchesvariant As Double
                ' Write the name of the model
                Dim signature As String = "spkfile1"
                ' A char array is written without a length prefix, so LoadDriverModel has to read
                ' exactly eight chars back.
                writer.Write(signature.ToCharArray())
                writer.Write(name)
                ' LoadDriverModel reads this slot with ReadDouble.
                writer.Write(model.getMaxSpl())

                ' Write reduccion_frecuencia array
                For i As Integer = 1 To 31
                    ' Indexes 1 to 31 are written; index 0 of the array is not stored.
                    writer.Write(model.reduccion_frecuencia(i))
                Next

                ' Write patron array

                For i As Integer = 1 To 31
                    ' Both bounds are inclusive: j takes 37 values and k takes 73. The i, j, k
                    ' nesting order must match LoadDriverModel's loops.
                    For j As Integer = 0 To 36
                        For k As Integer = 0 To 72
                            writer.Write(model.patron(i, j, k))
                        Next
                    Next
                Next

                ' Write additional double values
                inchesvariant = 0
                ' The first trailing double is always 0. The second is the inches argument
                ' converted to Double, so 12 is stored as 12.0.
                writer.Write(inchesvariant)
                inchesvariant = inches
                writer.Write(inchesvariant)

            End Using
        End Using
    End Sub


    ''' <summary>
    ''' Writes only when the user confirms a path. The filter uses the same .rcfile extension that
    ''' ShowOpenDialog expects.
    ''' </summary>
    Public Shared Sub ShowSaveDialog(model As Model, name As String, inches As Integer)

        Dim saveFileDialog As New SaveFileDialog()

        saveFileDialog.Filter = "SPK File (*.rcfile)|*.rcfile"
        saveFileDialog.Title = "Guardar modelo de driver"
        If saveFileDialog.ShowDialog() = DialogResult.OK Then
            SaveDriverModel(saveFileDialog.FileName, model, name, inches)

        End If
    End Sub


    ' Method to load the Model object from a binary file
    Public Shared Function LoadDriverModel(filePath As String) As Model
        ' Fields are read in the order SaveDriverModel writes them. A file that is shorter than
        ' that layout makes a BinaryReader read fail with EndOfStreamException.
        Dim model As New Model(1)
        Dim myname As String

        Using fileStream As New FileStream(filePath, FileMode.Open)
            Using reader As New BinaryReader(fileStream)
                ' Read the signature
                reader.ReadChars("spkfile1".Length())

                ' The signature chars have already been skipped by the line above. ReadString uses
                ' the length prefix that BinaryWriter.Write(String) stores.
                myname = reader.ReadString()
                model.setName(myname)
                ' Shows the loaded name in a message box. The inches value is shown the same way
                ' further down.
                MsgBox(model.getName())

                model.setMaxSpl(reader.ReadDouble())

                ' Read reduccion_frecuencia array
                For i As Integer = 1 To 31
                    model.reduccion_frecuencia(i) = reader.ReadDouble()
                Next

                ' Read patron array
                For i As Integer = 1 To 31
                    For j As Integer = 0 To 36
                        For k As Integer = 0 To 72
                            model.patron(i, j, k) = reader.ReadDouble()
                        Next
                    Next
                Next

                ' Read additional double values
                Dim value6 As Double = reader.ReadDouble()
                Dim value7 As Double = reader.ReadDouble()
                MsgBox("inches " & value7)
            End Using
        End Using
        Return model
    End Function


    ''' <summary>
    ''' Returns Nothing when the dialog is cancelled, so callers must check for Nothing before using
    ''' the model.
    ''' </summary>
    Public Shared Function ShowOpenDialog() As Model

        Dim openFileDialog As New OpenFileDialog()
        openFileDialog.Filter = "RC File (*.rcfile)|*.rcfile"
        openFileDialog.Title = "Abrir modelo de driver"


        If openFileDialog.ShowDialog() = DialogResult.OK Then

            Return LoadDriverModel(openFileDialog.FileName)

        End If
        Return Nothing


    End Function
End Class
End Namespace


Public Class formaPrediseñada
End Class


Public Class frecuencia_gain_angulo
    Public frecuencia As Single
    Public nivel As Single
    Public angulo_de_fase As Single
End Class

Public Class funciones
    ''' <summary>
    ''' Euclidean distance between two points. (0,0,0) to (3,4,0) gives 5. Identical points give 0.1
    ''' instead of 0, so the result is never zero. With no As clause, the Double is returned as
    ''' Object.
    ''' </summary>
    Public Shared Function distancia3d(ByVal punto1 As punto3d, ByVal punto2 As punto3d)
        Dim distancia As Double
        distancia = ((((punto1.x - punto2.x) ^ 2 + (punto1.y - punto2.y) ^ 2 + (punto1.z - punto2.z) ^ 2) ^ (0.5)))
        If distancia = 0 Then
            distancia = 0.1
        End If
        Return (distancia)
    End Function
    ''' <summary>
    ''' Copies the six coordinates into two punto3d points and applies the same formula and the same
    ''' 0.1 floor.
    ''' </summary>
    Public Shared Function distancia3d(ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double)
        Dim punto1 As New punto3d
        Dim punto2 As New punto3d
        punto1.x = x1
        punto1.y = y1
        punto1.z = z1
        punto2.x = x2
        punto2.y = y2
        punto2.z = z2
        Dim distancia As Double
        distancia = ((((punto1.x - punto2.x) ^ 2 + (punto1.y - punto2.y) ^ 2 + (punto1.z - punto2.z) ^ 2) ^ (0.5)))
        If distancia = 0 Then
            distancia = 0.1
        End If

        Return (distancia)
    End Function


    ''' <summary>
    ''' Converts degrees to radians: 180 gives pi. Through Imports System.Math, pi resolves to
    ''' Math.PI, since Visual Basic ignores case.
    ''' </summary>
    Public Shared Function radian(ByVal angulo As Double)
        Return ((((angulo) * (pi)) / (180)))
    End Function

    ''' <summary>
    ''' Converts radians to degrees, the inverse of radian: pi/2 gives 90.
    ''' </summary>
    Public Shared Function sexagesimal(ByVal radian As Double)
        Return ((radian) * (180) / (pi))
    End Function

End Class
