Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports OpenTK.Graphics.OpenGL

''' <summary>The jobs of the main window's 3D view and of the Layout menu, as a user does them.</summary>
Public Class JobsVista3dTests
    Implements IDisposable

    ''' <summary>Each test leaves a fresh project behind, as the program starts with.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit disposes each test class instance after its test, so every test here ends with
        ' proyectoNuevo.
        proyectoNuevo()
    End Sub

    ''' <summary>The main window's 3D view on a project with speaker 1 at the origin and audience 1 on.</summary>
    Private Shared Function Vista() As Contenedor_opengl2
        Dim p As Projecto = proyectoNuevo()
        p.speaker(1).setOn(True)
        p.plano(1).setOn(True)
        p.plano(1).actualizar_puntos()
        Dim c As Contenedor_opengl2 = ventanaPrincipal().contenedorOpenGlInicial
        ' Refresh draws a frame before any pixel is read back from the view.
        c.soundfield.Refresh()
        Return c
    End Function

    ''' <summary>The colour the view drew at a point of the project, read from its own frame (windows of other tests may cover the screen).</summary>
    Private Shared Function Pixel(ByVal c As Contenedor_opengl2, ByVal p As punto3d) As Color
        ' The view's GL context is made current so the coordinate mapping and the later read
        ' address this view.
        c.soundfield.MakeCurrent()
        Dim q As Point = c.soundfield.puntoEquivalente2dEnPantalla(p)
        Return Leer(c, q.X, q.Y, 1, 1)(0)
    End Function

    Private Shared Function Leer(ByVal c As Contenedor_opengl2, ByVal x As Integer, ByVal y As Integer, ByVal ancho As Integer, ByVal alto As Integer) As Color()
        ' Three bytes per pixel, R, G and B, matching PixelFormat.Rgb below.
        Dim px(ancho * alto * 3 - 1) As Byte
        c.soundfield.MakeCurrent()
        ' Reading the back buffer gives the frame the view drew, whatever covers its window on
        ' screen.
        GL.ReadBuffer(ReadBufferMode.Back)
        ' Alignment 1 keeps rows unpadded. A 90-pixel row is 270 bytes, which the default
        ' alignment of 4 would pad to 272 and shift every later row.
        GL.PixelStore(PixelStoreParameter.PackAlignment, 1)
        ' GL counts rows from the bottom and WinForms from the top. With Height 400, y 36 and alto
        ' 12, the read starts at GL row 352.
        GL.ReadPixels(x, c.soundfield.Height - y - alto, ancho, alto, PixelFormat.Rgb, PixelType.UnsignedByte, px)
        ' Pixel i is bytes 3i to 3i + 2. Rows come back bottom first, which the callers ignore
        ' because they only compare or count colours.
        Return Enumerable.Range(0, ancho * alto).Select(Function(i) Color.FromArgb(px(3 * i), px(3 * i + 1), px(3 * i + 2))).ToArray()
    End Function

    ''' <summary>A point of audience 1 between its centre and its front, away from its drawn lines.</summary>
    Private Shared Function EnAudiencia() As punto3d
        Dim a As Superficie_de_audiencia = ventanaPrincipal().project.plano(1)
        Dim p As New punto3d
        ' The point lies a quarter of the way from the centre towards corner p(3), moved 0.3 in x
        ' and y, at the centre's height. For example, centre (0,0) and corner (4,8) give
        ' (1.3,2.3).
        p.setXYZ((a.getPuntoCentral.x * 3 + a.p(3).x) / 4 + 0.3, (a.getPuntoCentral.y * 3 + a.p(3).y) / 4 + 0.3, a.getPuntoCentral.z)
        Return p
    End Function

    Private Shared Function EsColorSpl(ByVal c As Color) As Boolean
        ' A colour counts as an SPL colour when its summed channel difference from any colour of
        ' the scale is 6 or less. For example, (102,48,2) matches (100,50,0), since 2 + 2 + 2 = 6.
        Return Colores_de_spl.color_spl.Any(Function(s) Math.Abs(CInt(s.R) - c.R) + Math.Abs(CInt(s.G) - c.G) + Math.Abs(CInt(s.B) - c.B) <= 6)
    End Function

    Private Shared Function Punto(ByVal x As Double, ByVal y As Double, ByVal z As Double) As punto3d
        Dim p As New punto3d
        p.setXYZ(x, y, z)
        Return p
    End Function

    ''' <summary>The mouse goes over a point of the project, as the view's MouseMove receives it.</summary>
    Private Shared Function Raton(ByVal c As Contenedor_opengl2, ByVal p As punto3d) As MouseEventArgs
        Dim q As Point = c.soundfield.puntoEquivalente2dEnPantalla(p)
        ' The result is assigned to the function's name, so the same event arguments are both
        ' dispatched as a mouse move and returned.
        Raton = New MouseEventArgs(MouseButtons.None, 0, q.X, q.Y, 0)
        Evento(c, "OnMouseMove", Raton)
    End Function

    Private Shared Sub Clic(ByVal c As Contenedor_opengl2, ByVal p As punto3d)
        ' A click is sent with the arguments of a move to the same point, so the view has the
        ' pointer's position when the click arrives.
        Evento(c, "OnClick", Raton(c, p))
    End Sub

    Private Shared Sub Tecla(ByVal c As Contenedor_opengl2, ByVal k As Keys)
        Evento(c, "OnKeyDown", New KeyEventArgs(k))
    End Sub

    Private Shared Sub Evento(ByVal c As Contenedor_opengl2, ByVal nombre As String, ByVal e As EventArgs)
        ' OnMouseMove, OnClick and OnKeyDown are protected members of Control, so reflection is
        ' used to call them on the soundfield control itself.
        GetType(Control).GetMethod(nombre, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c.soundfield, {e})
    End Sub

    <Fact>
    Public Sub AutoColoursTheAudienceWithTheComputedLevels()
        Dim c As Contenedor_opengl2 = Vista()
        Dim antes As Color = Pixel(c, EnAudiencia())
        ' The colour is read at the same audience point with Auto off and then on. Unchecking
        ' afterwards leaves the view as later tests expect it.
        c.checkAuto.Checked = True
        Dim despues As Color = Pixel(c, EnAudiencia())
        c.checkAuto.Checked = False
        Assert.NotEqual(antes, despues)
        Assert.True(EsColorSpl(despues), despues.ToString)
    End Sub

    <Fact>
    Public Sub HdPaintsOneFrameWithTheLevels()
        Dim c As Contenedor_opengl2 = Vista()
        Dim antes As Color = Pixel(c, EnAudiencia())
        ' Button3 paints in HD. The last assertion shows that HD mode is off again after that one
        ' frame.
        c.Button3.PerformClick()
        Dim hd As Color = Pixel(c, EnAudiencia())
        Assert.NotEqual(antes, hd)
        Assert.True(EsColorSpl(hd), hd.ToString)
        Assert.False(c.soundfield.modo_hd)
    End Sub

    <Fact>
    Public Sub FrequencyListRecolours()
        Dim c As Contenedor_opengl2 = Vista()
        c.checkAuto.Checked = True
        Dim antes As Color = Pixel(c, EnAudiencia())
        ' The assertion shows that index 5 selects 1000 Hz. Index 17 is then restored before Auto
        ' is turned off.
        c.ComboBox1.SelectedIndex = 5
        Dim despues As Color = Pixel(c, EnAudiencia())
        c.ComboBox1.SelectedIndex = 17
        c.checkAuto.Checked = False
        Assert.Equal(1000.0, c.soundfield.frecuencia_f1)
        Assert.NotEqual(antes, despues)
    End Sub

    <Fact>
    Public Sub WeightedBandHidesTheFrequencyListAndRecolours()
        Dim c As Contenedor_opengl2 = Vista()
        c.checkAuto.Checked = True
        Dim antes As Color = Pixel(c, EnAudiencia())
        ' With the A-weighted band, the single-frequency list is hidden and the bar switches to
        ' absolute mode. Both states are read before the band is set back to two octaves, which
        ' must show the list again.
        c.ComboBox2.SelectedIndex = Constantes.ANCHO_BANDA_PONDERACION_A
        Dim despues As Color = Pixel(c, EnAudiencia())
        Dim lista As Boolean = c.ComboBox1.Visible
        Dim modo As Integer = c.barra.modo
        c.ComboBox2.SelectedIndex = Constantes.ANCHO_BANDA_DOS_OCTAVAS
        c.checkAuto.Checked = False
        Assert.False(lista)
        Assert.Equal(BarraSpl.MODO_ABSOLUTO, modo)
        Assert.True(c.ComboBox1.Visible)
        Assert.NotEqual(antes, despues)
    End Sub

    <Fact>
    Public Sub PhaseRecolours()
        Dim c As Contenedor_opengl2 = Vista()
        ' One speaker sounds the same either way; two interfere.
        ventanaPrincipal().project.speaker(2).setOn(True)
        ' The second speaker is placed 1 m off in y, so its path to the audience point differs
        ' from speaker 1's, and the phase setting changes their sum.
        ventanaPrincipal().project.speaker(2).forma.setUbicacion_Y(1)
        c.checkAuto.Checked = True
        Dim antes As Color = Pixel(c, EnAudiencia())
        c.CheckBox2.Checked = True
        Dim despues As Color = Pixel(c, EnAudiencia())
        c.CheckBox2.Checked = False
        c.checkAuto.Checked = False
        Assert.NotEqual(antes, despues)
    End Sub

    <Fact>
    Public Sub ImgSavesTheViewAsABitmap()
        Dim c As Contenedor_opengl2 = Vista()
        ' A GUID in the name keeps parallel or repeated runs from sharing one file.
        Dim ruta As String = Path.Combine(Path.GetTempPath(), "vista3d_" & Guid.NewGuid.ToString("N") & ".bmp")
        ' The path is chosen before the click, so the save that Button2 starts writes to it.
        eligeArchivo(ruta)
        c.Button2.PerformClick()
        ' The bitmap is disposed before File.Delete, which could otherwise fail while the file is
        ' open. The expected width is the SPL bar plus the view.
        Using imagen As New Bitmap(ruta)
            Assert.Equal(c.barra.Width + c.soundfield.Width, imagen.Width)
        End Using
        File.Delete(ruta)
    End Sub

    <Fact>
    Public Sub MeasureDistanceShowsTheDistanceBetweenTwoClickedPoints()
        Dim c As Contenedor_opengl2 = Vista()
        ' The drawn line's ends are the two clicked points, which are sqrt(6² + 8²) = 10 apart.
        ventanaPrincipal().project.dibujo.añade_linea(-4, -2, 0, 2, 6, 0, "Walls")
        ventanaPrincipal().project.dibujo.actualizarPuntos()
        c.MeasureDistanceToolStripMenuItem.PerformClick()
        Clic(c, Punto(-4, -2, 0))
        Raton(c, Punto(2, 6, 0))
        ' Dark pixels are counted while the distance is shown and again after the mode is left. A
        ' drop of more than 30 means the text was there.
        Dim texto As Integer = Oscuros(c)
        c.MeasureDistanceToolStripMenuItem.PerformClick()
        Assert.True(texto > Oscuros(c) + 30)
    End Sub

    ''' <summary>Dark pixels where the view writes the measured distance, (10, 35).</summary>
    Private Shared Function Oscuros(ByVal c As Contenedor_opengl2) As Integer
        ' The area is 90 by 12 pixels from (10, 36). A pixel is dark when its R + G + B is below
        ' 200.
        Return Leer(c, 10, 36, 90, 12).Count(Function(k) CInt(k.R) + k.G + k.B < 200)
    End Function

    ''' <summary>In the mode of the menu item, clicks the corners (4,-3), (8,-3), (8,3) and leaves the mode.</summary>
    Private Shared Function AudienciaDeTresClics(ByVal c As Contenedor_opengl2, ByVal modo As ToolStripMenuItem) As Superficie_de_audiencia
        modo.PerformClick()
        Clic(c, Punto(4, -3, 0))
        Clic(c, Punto(8, -3, 0))
        Clic(c, Punto(8, 3, 0))
        ' The second click on the menu item leaves the mode. The new audience is plano(2) because
        ' Vista already switched plano(1) on.
        modo.PerformClick()
        Return ventanaPrincipal().project.plano(2)
    End Function

    <Fact>
    Public Sub AudienceOnFloorIsMadeFromThreeClickedPoints()
        Dim c As Contenedor_opengl2 = Vista()
        Dim a As Superficie_de_audiencia = AudienciaDeTresClics(c, c.CreateAudienceOnFloorToolStripMenuItem)
        Assert.True(CBool(a.isOn))
        ' The corners span 4 m in x and 6 m in y, and L is expected to be the 6 m side.
        Assert.Equal(6.0, a.L, 0)
    End Sub

    <Fact>
    Public Sub AudienceOnWireframeIsMadeFromThreeClickedLinePoints()
        Dim c As Contenedor_opengl2 = Vista()
        Dim d As Dibujo_de_direct = ventanaPrincipal().project.dibujo
        ' The lines join the same three corners, so each click lands on a point of the wireframe.
        d.añade_linea(4, -3, 0, 8, -3, 0, "Walls")
        d.añade_linea(8, -3, 0, 8, 3, 0, "Walls")
        d.actualizarPuntos()
        Dim a As Superficie_de_audiencia = AudienciaDeTresClics(c, c.CreateAudienceAreaToolStripMenuItem)
        Assert.True(CBool(a.isOn))
        Assert.Equal(6.0, a.L, 1)
    End Sub

    <Fact>
    Public Sub SelectPointThenMPutsAMicThere()
        Dim c As Contenedor_opengl2 = Vista()
        ' P enters point selection and the click picks (5,3). M puts mic 1 there, and two Escapes
        ' bring the view back to normal mode.
        Tecla(c, Keys.P)
        Clic(c, Punto(5, 3, 0))
        Tecla(c, Keys.M)
        Tecla(c, Keys.Escape)
        Tecla(c, Keys.Escape)
        Dim m As Microfono = ventanaPrincipal().project.mic(1)
        Assert.True(CBool(m.isOn))
        Assert.Equal(5.0, m.image.ubicacion.x, 0)
        Assert.Equal(3.0, m.image.ubicacion.y, 0)
        Assert.Equal(SoundField_Open_Gl.MODO_NORMAL, c.soundfield.getModoDeTrabajo())
    End Sub

    <Fact>
    Public Sub SelectedSpeakersCopyThenPasteAroundAClickedPoint()
        Dim c As Contenedor_opengl2 = Vista()
        Dim f As Global.Direct.direct = ventanaPrincipal()
        ' Sixty speakers on a grid around the origin, more than a 50-slot copy list holds.
        Dim ruta As String = Path.GetTempFileName()
        ' The file is the count followed by four lines per speaker: model, x, y and z. x = i \ 6 -
        ' 4.5 and y = i Mod 6 - 2.5 make a 10 by 6 grid centred on the origin, so i = 13 gives
        ' (-2.5, -1.5).
        File.WriteAllLines(ruta, {"60"}.Concat(Enumerable.Range(0, 60).SelectMany(Function(i) {"Jalmeto SH60", CStr(i \ 6 - 4.5), CStr(i Mod 6 - 2.5), "0"})))
        f.importaListaDDT(ruta)
        Controles.setSelectedControlSpeakers(11, False)
        Controles.setSelectedControlSpeakers(70, True)
        ' S selects and C copies, Escape leaves that mode, P with a click picks (20,0), and V
        ' pastes around it.
        Tecla(c, Keys.S)
        Tecla(c, Keys.C)
        Tecla(c, Keys.Escape)
        Tecla(c, Keys.P)
        Clic(c, Punto(20, 0, 0))
        Tecla(c, Keys.V)
        Dim p As Projecto = f.project
        Dim copias = Enumerable.Range(1, p.numeroDeSpeakers).Where(Function(i) p.speaker(i).isSelected).ToList()
        Assert.Equal(60, copias.Count)
        ' The grid's mean x is 0, so pasted copies centred on the clicked point average 20.
        Assert.Equal(20.0, copias.Average(Function(i) CDbl(p.speaker(i).forma.getUbicacionX)), 0)
        ' A project opened afterwards has other speakers in those slots, so nothing is left to paste.
        f.GuardaProyectoDirect_FileOk(New SaveFileDialog With {.FileName = ruta}, New System.ComponentModel.CancelEventArgs)
        f.AbreProyectoDirect_FileOk(New OpenFileDialog With {.FileName = ruta}, New System.ComponentModel.CancelEventArgs)
        ' The count after opening is kept, and a paste after opening must leave it unchanged.
        Dim abiertos As Integer = p.numeroDeSpeakers
        Clic(c, Punto(30, 0, 0))
        Tecla(c, Keys.V)
        Tecla(c, Keys.Escape)
        Tecla(c, Keys.Escape)
        Assert.Equal(abiertos, p.numeroDeSpeakers)
    End Sub

    <Fact>
    Public Sub MoveOriginToTheSelectedPointShiftsTheSpeakers()
        Dim c As Contenedor_opengl2 = Vista()
        ' The point (5,3) is picked between two clicks of the menu item. Moving the origin there
        ' shifts speaker 1 from (0,0) to (-5,-3).
        c.SelectPointOnTheFloorToolStripMenuItem.PerformClick()
        Clic(c, Punto(5, 3, 0))
        c.SelectPointOnTheFloorToolStripMenuItem.PerformClick()
        c.SHITToolStripMenuItem.PerformClick()
        Dim s As Speakers = ventanaPrincipal().project.speaker(1)
        Assert.Equal(-5.0, CDbl(s.forma.getUbicacionX), 0)
        Assert.Equal(-3.0, CDbl(s.forma.getUbicacionY), 0)
    End Sub

    <Fact>
    Public Sub FineSpeakerPlacementMovesTheSpeakerForward()
        Dim c As Contenedor_opengl2 = Vista()
        ' The right click that opens the view's menu makes it the last view used.
        Clic(c, Punto(0, 0, 0))
        c.FineSpeakerPlacementToolStripMenuItem.PerformClick()
        Dim dialogo As Dialogo_modo_ajuste_ubicacion_speaker = formas.Dialogo_modo_ajuste_ubicacion_speaker
        ' One Forward step moves speaker 1 from x = 0 to x = 1. Escape then hides the dialog and
        ' returns the view to normal mode.
        dialogo.forward.PerformClick()
        Tecla(c, Keys.Escape)
        Assert.Equal(1.0, CDbl(ventanaPrincipal().project.speaker(1).forma.getUbicacionX), 6)
        Assert.False(dialogo.Visible)
        Assert.Equal(SoundField_Open_Gl.MODO_NORMAL, c.soundfield.getModoDeTrabajo())
    End Sub

    <Fact>
    Public Sub BalloonDrawsTheSpeakerLevelsAroundIt()
        Dim c As Contenedor_opengl2 = Vista()
        ' The pixel at the speaker's own position is read before and while the balloon is shown,
        ' and it must turn into an SPL colour.
        Dim antes As Color = Pixel(c, Punto(0, 0, 0))
        c.BalloonToolStripMenuItem.PerformClick()
        Dim globo As Color = Pixel(c, Punto(0, 0, 0))
        c.BalloonToolStripMenuItem.PerformClick()
        c.checkAuto.Checked = False
        Assert.NotEqual(antes, globo)
        Assert.True(EsColorSpl(globo), globo.ToString)
    End Sub

    <Fact>
    Public Sub ProbesWriteTheLevelsAtMicsAndAudiences()
        Dim c As Contenedor_opengl2 = Vista()
        Dim p As Projecto = ventanaPrincipal().project
        p.mic(1).setOn(True)
        ' The mic is placed 8 m left of the audience centre, so the two labels fall apart on
        ' screen.
        p.mic(1).image.setUbicacion_X(p.plano(1).getPuntoCentral.x - 8)
        Dim mic As Point = c.soundfield.puntoEquivalente2dEnPantalla(p.mic(1).image.ubicacion)
        Dim audiencia As Point = c.soundfield.puntoEquivalente2dEnPantalla(p.plano(1).getPuntoCentral)
        ' Each label is written on a box that starts 4 pixels left of its text: the text of a mic 5 pixels
        ' right of and below the mic, that of an audience at its centre.
        Dim cajas As Func(Of Color()) = Function() Leer(c, mic.X + 2, mic.Y + 6, 2, 4).Concat(Leer(c, audiencia.X - 3, audiencia.Y + 1, 2, 4)).ToArray()
        Dim antes As Color() = cajas()
        c.ProbeOnMicsToogleToolStripMenuItem.PerformClick()
        c.ProbeOnAudiencesToggleToolStripMenuItem.PerformClick()
        Dim despues As Color() = cajas()
        c.ProbeOnMicsToogleToolStripMenuItem.PerformClick()
        c.ProbeOnAudiencesToggleToolStripMenuItem.PerformClick()
        ' Every pixel read inside both boxes must equal the 3D label background, and so differ
        ' from what was drawn there before.
        Assert.All(despues, Sub(px) Assert.Equal(Config.coloresUI.backColorDeTextoEnPantalla3d.ToArgb, px.ToArgb))
        Assert.NotEqual(antes, despues)
    End Sub

    <Fact>
    Public Sub LayoutFullScreenThenNormal()
        Dim f As direct = ventanaPrincipal()
        ' Full screen hides the tabs and makes the view 700 pixels high. Normal restores 635 by
        ' 400 and shows the tabs again.
        f.VisualizationToolStripMenuItem.PerformClick()
        Dim alto As Integer = f.contenedorOpenGlInicial.Height
        Dim pestañas As Boolean = f.TabControl1.Visible
        f.NormalToolStripMenuItem.PerformClick()
        Assert.Equal(700, alto)
        Assert.False(pestañas)
        Assert.Equal(New Size(635, 400), f.contenedorOpenGlInicial.Size)
        Assert.True(f.TabControl1.Visible)
    End Sub

    <Fact>
    Public Sub LayoutHalfScreenWidensTheViewOverTheTabs()
        Dim f As direct = ventanaPrincipal()
        ' Half screen makes the view as wide as the window minus 10 and hides respuestaInicial.
        ' Normal is clicked before asserting, so the window is restored even if an assertion
        ' fails.
        f.HalfScreenToolStripMenuItem.PerformClick()
        Dim ancho As Integer = f.contenedorOpenGlInicial.Width
        Dim respuesta As Boolean = f.respuestaInicial.Visible
        f.NormalToolStripMenuItem.PerformClick()
        Assert.Equal(f.Width - 10, ancho)
        Assert.False(respuesta)
    End Sub

    <Fact>
    Public Sub LayoutFloatWindowsMovesTheViewToItsOwnWindow()
        Dim f As direct = ventanaPrincipal()
        ' The owned windows are counted before and after, and the view's own window, the last one,
        ' is closed before Normal is chosen.
        Dim antes As Integer = f.OwnedForms.Length
        f.FloatWindowsToolStripMenuItem.PerformClick()
        Dim oculta As Boolean = Not f.contenedorOpenGlInicial.Visible
        Dim ventanas As Integer = f.OwnedForms.Length
        f.OwnedForms.Last().Close()
        f.NormalToolStripMenuItem.PerformClick()
        Assert.True(oculta)
        Assert.Equal(antes + 1, ventanas)
        Assert.True(f.contenedorOpenGlInicial.Visible)
    End Sub
End Class
