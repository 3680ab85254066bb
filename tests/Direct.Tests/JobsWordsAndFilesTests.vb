Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

Public Class JobsWordsAndFilesTests

    ''' <summary>Types a tool word into the list of the main window's 3D view.</summary>
    Private Shared Sub escribe(ByVal palabra As String)
        ' Find searches all nested controls for ComboBox3. The text is emptied first, because
        ' setting Text to its current value raises no TextChanged, so a word typed twice would
        ' otherwise do nothing.
        Dim lista As Control = ventanaPrincipal().Controls.Find("ComboBox3", True)(0)
        lista.Text = ""
        lista.Text = palabra
    End Sub

    ''' <summary>Brings the button's tab forward and clicks it, as the user does.</summary>
    Private Shared Sub pulsa(ByVal u As UTILITARIO, ByVal boton As String)
        Dim b As Button = CType(u.Controls.Find(boton, True)(0), Button)
        u.TabControl1.SelectedTab = CType(b.Parent, TabPage)
        ' DoEvents lets the tab switch take effect before the click, as it would between a user's
        ' two actions.
        Application.DoEvents()
        b.PerformClick()
    End Sub

    Private Shared Function guardado(ByVal f As direct) As String
        ' GetTempFileName creates the file. The FileOk handler, called directly, saves the project
        ' to it and gives the project that path.
        Dim ruta As String = Path.GetTempFileName()
        f.GuardaProyectoDirect_FileOk(New SaveFileDialog With {.FileName = ruta}, New CancelEventArgs)
        Return ruta
    End Function

    <Fact>
    Public Sub UtilWordOpensUtilitarioThatListsTheModels()
        escribe("util")
        Dim u As UTILITARIO = formas.UTILITARIO
        pulsa(u, "Button15")
        Assert.True(u.Visible)
        Assert.Equal(CStr(Models.speakerModel(1).getName), u.TextBox1.Lines(0))
        ' The box holds one non-empty line per model, with model 1 first.
        Assert.Equal(Models.numero_de_modelos_speaker, u.TextBox1.Lines.Count(Function(l) l <> ""))
        u.Close()
    End Sub

    <Fact>
    Public Sub UtilitarioMaxSplBoxSetsFirstSpeakersModel()
        escribe("util")
        Dim u As UTILITARIO = formas.UTILITARIO
        Dim modelo As Model = acceso.project.speaker(1).getModel
        Dim antes As Double = modelo.getMaxSpl
        pulsa(u, "Button17")
        Assert.Equal(CDec(antes), u.NumericUpDown3.Value)
        u.NumericUpDown3.Value = CDec(antes + 3)
        Assert.Equal(antes + 3, CDbl(modelo.getMaxSpl))
        u.NumericUpDown3.Value = CDec(antes)
        u.Close()
    End Sub

    <Fact>
    Public Sub UtilitarioIdealPatternFallsSixDbAtTheGivenAngles()
        escribe("util")
        Dim u As UTILITARIO = formas.UTILITARIO
        ' Button8 overwrites model 1's pattern, and the models outlive each test. The clone is
        ' copied back in Finally, and Array.Copy treats both 3D arrays as flat, which restores
        ' every value.
        Dim copia As Double(,,) = CType(Models.speakerModel(1).patron.Clone(), Double(,,))
        Try
            u.TextBox5.Text = "90"
            u.TextBox6.Text = "40"
            pulsa(u, "Button8")
            ' 90 degrees wide: 18 steps of 5 degrees to -6 dB; 40 high: 8 steps.
            Assert.Equal(-6.0, Models.speakerModel(1).patron(5, 0, 18), 9)
            Assert.Equal(-6.0, Models.speakerModel(1).patron(5, 18, 8), 9)
            ' The same -6 dB point on the other side lies at index 72 - 18 = 54.
            Assert.Equal(-6.0, Models.speakerModel(1).patron(5, 0, 72 - 18), 9)
        Finally
            Array.Copy(copia, Models.speakerModel(1).patron, copia.Length)
            u.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UtilitarioColourPreviewDrawsTheSplScale()
        escribe("util")
        Dim u As UTILITARIO = formas.UTILITARIO
        pulsa(u, "Button6")
        Dim imagen As Bitmap = CType(u.PictureBox1.Image, Bitmap)
        ' Column 1 of the preview shows the first colour of the SPL scale, and column 0 shows
        ' gray.
        Assert.Equal(Colores_de_spl.color_spl(1).ToArgb, imagen.GetPixel(1, 0).ToArgb)
        Assert.Equal(Color.Gray.ToArgb, imagen.GetPixel(0, 0).ToArgb)
        u.Close()
    End Sub

    <Fact>
    Public Sub UtilitarioPolarExportAnswerWritesReductionsThenPattern()
        escribe("util")
        Dim u As UTILITARIO = formas.UTILITARIO
        Dim ruta As String = Path.GetTempFileName()
        u.guardaPolares.FileName = ruta
        ' What the save dialog Button5 opens runs when the user confirms a name.
        GetType(FileDialog).GetMethod("OnFileOk", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(u.guardaPolares, {New CancelEventArgs})
        Dim lineas As String() = File.ReadAllLines(ruta)
        Dim modelo As Model = acceso.project.speaker(1).modelo
        Assert.Equal(31 + 31 * 37 * 73, lineas.Length)
        Assert.Equal(CStr(modelo.reduccion_frecuencia(1)), lineas(0))
        Assert.Equal(CStr(modelo.patron(1, 0, 5)), lineas(31 + 5))
        u.Close()
    End Sub

    <Fact>
    Public Sub DriverModelSavedThenLoadedIsTheSameModel()
        ventanaPrincipal()
        Dim modelo As Model = Models.speakerModel(2)
        Dim ruta As String = Path.GetTempFileName()
        Drivers.DriverModelBinaryWriter.SaveDriverModel(ruta, modelo, "Driver 12", 12)
        Dim mensajes As New List(Of String)
        Dim cargado As Model
        ' contesta clicks OK on any message box shown during the load and collects its text, so
        ' the load does not block the test.
        Using contestador As Timer = contesta("OK", mensajes)
            cargado = Drivers.DriverModelBinaryWriter.LoadDriverModel(ruta)
        End Using
        Assert.Equal("Driver 12", CStr(cargado.getName))
        Assert.Equal(CDbl(modelo.getMaxSpl), CDbl(cargado.getMaxSpl))
        ' Skip(1) leaves out slot 0, since the bands are read from 1.
        Assert.Equal(modelo.reduccion_frecuencia.Skip(1), cargado.reduccion_frecuencia.Skip(1))
        For i As Integer = 1 To 31
            For j As Integer = 0 To 36
                For k As Integer = 0 To 72
                    ' Assert is called only on a mismatch, which avoids 83,731 calls while still
                    ' reporting the first differing value.
                    If modelo.patron(i, j, k) <> cargado.patron(i, j, k) Then Assert.Equal(modelo.patron(i, j, k), cargado.patron(i, j, k))
                Next
            Next
        Next
    End Sub

    <Fact>
    Public Sub ToolWordOpensResponseModifierThatEditsTheModel()
        escribe("tool")
        Dim m As ModificadorRespuesta = formas.ModificadorRespuesta
        Dim modelo As Model = acceso.project.speaker(1).modelo
        Dim antes As Double = modelo.reduccion_frecuencia(5)
        ' NumericUpDown5 shows and edits reduccion_frecuencia(5) of speaker 1's model. The value
        ' is lowered by 3, checked and put back.
        Assert.Equal(CDec(antes), m.NumericUpDown5.Value)
        m.NumericUpDown5.Value = CDec(antes - 3)
        Assert.Equal(antes - 3, modelo.reduccion_frecuencia(5), 6)
        m.NumericUpDown5.Value = CDec(antes)
        m.Close()
    End Sub

    <Fact>
    Public Sub ArrivalsWordShowsDistanceAndTimeFromEachSpeakerToMic1()
        Dim p As Projecto = ventanaPrincipal().project
        escribe("arrivals")
        p.mic(1).image.setUbicacion_X(0)
        p.mic(1).image.setUbicacion_Y(0)
        p.mic(1).image.setUbicacion_Z(0)
        p.speaker(1).setOn(True)
        p.speaker(1).forma.setUbicacion_X(10)
        p.speaker(1).forma.setUbicacion_Y(0)
        p.speaker(1).forma.setUbicacion_Z(0)
        ' The mic is at the origin and speaker 1 at x = 10. After the recalculation, 10 m at the
        ' speed of sound, about 343 m/s, reads 29.1 ms.
        Manejadores.Manejador.variacion_en_sistema(False)
        Assert.Contains("Spk 1 : 10 m - t: 29.1 ms", formas.Dialogo_arrivals1.TextBox1.Text)
        formas.Dialogo_arrivals1.Close()
    End Sub

    <Fact>
    Public Sub DranoniaWordSelectsSpeakersOfAModelAndCopiesThem()
        Dim p As Projecto = ventanaPrincipal().project
        ' Only speaker 1 is on, so the model search in the dialog finds it.
        For i As Integer = 1 To p.numeroDeSpeakers
            p.speaker(i).setOn(i = 1)
        Next
        p.speaker(1).forma.setUbicacion_X(4)
        escribe("dranonia")
        Dim d As Dialogo_dranoniaTools = formas.Dialogo_dranoniaTools
        d.jModelos.Text = CStr(p.speaker(1).modelo.getName)
        d.Button1.PerformClick()
        Assert.True(CBool(p.speaker(1).isSelected))
        d.Button2.PerformClick()
        ' The copy is found at the id of the last speaker added on the fly. It is a new speaker at
        ' the same x that shares the same model object.
        Dim copia As Speakers = p.speaker(p.idDeUltimoSpeakerInstaladoAlVuelo)
        Assert.NotSame(p.speaker(1), copia)
        Assert.True(CBool(copia.isOn))
        Assert.Equal(4.0, CDbl(copia.forma.getUbicacionX))
        Assert.Same(p.speaker(1).modelo, copia.modelo)
        ' The copy is switched off and every selection cleared, so later tests see no extra sound
        ' or selection.
        copia.setOn(False)
        For i As Integer = 1 To p.numeroDeSpeakers
            p.speaker(i).setSelected(False)
        Next
        d.Close()
    End Sub

    <Fact>
    Public Sub AudiencesWordMovesTheAudiencesOfALayer()
        Dim p As Projecto = ventanaPrincipal().project
        p.plano(1).setOn(True)
        Dim x As Double = p.plano(1).ubicacion.x
        escribe("audiences")
        Dim d As Dialogo_DoToAudiences = formas.Dialogo_DoToAudiences
        d.Button1.PerformClick()
        ' Button1 moves the layer's audiences by one unit of measure in x, so 1 m, or one foot
        ' while feet are chosen.
        Assert.Equal(x + Config.unidad_de_medida, p.plano(1).ubicacion.x, 6)
        d.Close()
    End Sub

    <Fact>
    Public Sub SaveWritesAnAlreadySavedProjectWithoutAsking()
        Dim f As direct = ventanaPrincipal()
        ' Saving once first gives the project a path, so Save writes there without a dialog. The
        ' file must equal proyectoEnTexto, with 6.5 on a line of its own.
        Dim ruta As String = guardado(f)
        f.project.speaker(1).setOn(True)
        f.project.speaker(1).forma.setUbicacion_X(6.5)
        f.SaveToolStripMenuItem.PerformClick()
        Assert.Equal(f.proyectoEnTexto.ToString, File.ReadAllText(ruta))
        Assert.Contains(vbCrLf & "6.5" & vbCrLf, File.ReadAllText(ruta))
    End Sub

    <Fact>
    Public Sub OpenAndSaveAsAskForAFile()
        Dim f As direct = ventanaPrincipal()
        guardado(f)
        Dim titulos As New List(Of String)
        ' contesta answers Cancel to each dialog and records its title, so Open and Save As add
        ' one title each, in that order.
        Using contestador As Timer = contesta("Cancel", titulos)
            f.OpenToolStripMenuItem.PerformClick()
            f.SaveAsToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(2, titulos.Count)
        Assert.StartsWith("Open a Direct project", titulos(0))
        Assert.StartsWith("Save a Direct project", titulos(1))
    End Sub

    <Fact>
    Public Sub ClosingAChangedProjectAsksAndCancelKeepsTheWindow()
        Dim f As direct = ventanaPrincipal()
        ' The project is saved and then changed, so closing must ask about the unsaved change.
        guardado(f)
        f.project.speaker(1).setOn(True)
        f.project.speaker(1).forma.setUbicacion_X(f.project.speaker(1).forma.getUbicacionX + 1.25)
        Dim cancelado As Boolean = False
        ' Runs after the window's own handler; keeps the shared window open whatever it answered.
        Dim guarda As FormClosingEventHandler = Sub(s, e)
                                                    cancelado = e.Cancel
                                                    e.Cancel = True
                                                End Sub
        AddHandler f.FormClosing, guarda
        Dim preguntas As New List(Of String)
        Using contestador As Timer = contesta("Cancel", preguntas)
            f.Close()
            f.Close()
        End Using
        ' The second close asks again: the change is still not saved.
        Assert.Equal({"Direct: Yes No Cancel", "Direct: Yes No Cancel"}, preguntas)
        Assert.True(cancelado)
        ' A project never saved: Yes opens the save dialog, and cancelling it keeps the window too.
        f.proyecto_guardado_boolean = False
        cancelado = False
        ' Yes to the question opens the save dialog, which is answered too. The last title seen
        ' must be that dialog's, and the window stays undisposed.
        Using contestador As Timer = contesta("Yes", preguntas)
            f.Close()
        End Using
        RemoveHandler f.FormClosing, guarda
        Assert.StartsWith("Save a Direct project", preguntas.Last)
        Assert.True(cancelado)
        Assert.False(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub ProjectGivenOnTheCommandLineOpensAtStart()
        Dim f As direct = ventanaPrincipal()
        f.project.speaker(1).setOn(True)
        Dim ruta As String = guardado(f)
        Dim programa As New Process
        ' The program is run under mono with its assembly and the saved project as arguments, each
        ' quoted so paths with spaces stay whole.
        programa.StartInfo = New ProcessStartInfo("mono", """" & GetType(direct).Assembly.Location & """ """ & ruta & """") With {.UseShellExecute = False}
        programa.Start()
        Try
            ' Once the project is open, the window title is the version, " - " and the path.
            Dim titulo As String = Config.version & " - " & ruta
            Dim ventanas As String = ""
            Dim limite As Date = Date.Now.AddSeconds(60)
            While Not ventanas.Contains(titulo) AndAlso Date.Now < limite
                Threading.Thread.Sleep(500)
                ' xwininfo -root -tree lists every X window with its title, and it is polled every
                ' 500 ms for up to 60 seconds.
                Dim lista As Process = Process.Start(New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                ventanas = lista.StandardOutput.ReadToEnd()
            End While
            Assert.Contains(titulo, ventanas)
        Finally
            ' Kill in Finally ends the second program whether the title appeared or not.
            programa.Kill()
        End Try
    End Sub

End Class
