Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' Tests that open 3D windows through the main window's menu, then read their pixels from a screen
''' capture or check the handler's list of views.
''' </summary>
Public Class OpenGlTests

    ''' <summary>Window > New 3d, as the menu opens it: the new window is the last one the main window owns.</summary>
    Private Shared Function Nueva3d() As Contenedor_opengl2
        Dim f As direct = ventanaPrincipal()
        ' The loop pumps messages for about 200 ms (20 × 10 ms), so the new window is created and
        ' shown before its container is looked up.
        f.New3dToolStripMenuItem.PerformClick()
        For i As Integer = 1 To 20
        Application.DoEvents()
        Threading.Thread.Sleep(10)
        Next
        ' Last takes the newest owned form as the new window, and Single throws unless that form
        ' holds exactly one container.
        Return f.OwnedForms.Last().Controls.OfType(Of Contenedor_opengl2)().Single()
    End Function

    ''' <summary>
    ''' True when every channel differs by at most 12. For example, (100, 200, 50) against (110,
    ''' 190, 62) passes, but against (113, 200, 50) it fails. CInt turns the Byte channels into
    ''' Integers, so a negative difference does not overflow.
    ''' </summary>
    Private Shared Function Cerca(ByVal a As Color, ByVal b As Color) As Boolean
        Return Math.Abs(CInt(a.R) - b.R) <= 12 And Math.Abs(CInt(a.G) - b.G) <= 12 And Math.Abs(CInt(a.B) - b.B) <= 12
    End Function

    ''' <summary>
    ''' Counts pixels whose channel sum is under 200. The CInt keeps the Byte sum from overflowing
    ''' past 255, and the count starts from the function's default of 0.
    ''' </summary>
    Private Shared Function Oscuros(ByVal imagen As Bitmap, ByVal zona As Rectangle) As Integer
        ' Rectangle.Right and Bottom are one past the zone, and the loops include them, so a 60×12
        ' zone reads 61×13 = 793 pixels.
        For x As Integer = zona.Left To zona.Right
        For y As Integer = zona.Top To zona.Bottom
            Dim c As Color = imagen.GetPixel(x, y)
            If CInt(c.R) + c.G + c.B < 200 Then Oscuros += 1
        Next
        Next
    End Function

    <Fact>
    Public Sub Ventana3dPintaCieloYSueloDeLaEscena()
        Dim contenedor As Contenedor_opengl2 = Nueva3d()
        ' Refresh forces a paint, so the capture shows the current scene.
        contenedor.soundfield.Refresh()
        ' The report picture: the SPL bar and the 3D view, copied from the screen.
        Dim imagen As Bitmap = contenedor.capturaOpenGl()
        ' The column 20 px in from the right edge is sampled one pixel inside the top edge for the
        ' sky and one pixel inside the bottom edge for the ground.
        Dim x As Integer = imagen.Width - 20
        Assert.True(Cerca(imagen.GetPixel(x, 1), Config.coloresUI.cieloSuperior), imagen.GetPixel(x, 1).ToString)
        Assert.True(Cerca(imagen.GetPixel(x, imagen.Height - 2), Config.coloresUI.sueloInferior), imagen.GetPixel(x, imagen.Height - 2).ToString)
        contenedor.ParentForm.Close()
    End Sub

    <Fact>
    Public Sub EtiquetaDeFrecuenciaSeDibujaSobreLaVista()
        Dim contenedor As Contenedor_opengl2 = Nueva3d()
        contenedor.soundfield.Refresh()
        Dim antes As Bitmap = contenedor.capturaOpenGl()
        contenedor.soundfield.mostrarFrecuencia = True
        contenedor.soundfield.Refresh()
        Dim despues As Bitmap = contenedor.capturaOpenGl()
        ' dibujaFrecuencia puts "Freq: ..." at (Width / 2 - 55, 20) of the view: black text on a white box.
        Dim x As Integer = contenedor.soundfield.PointToScreen(Point.Empty).X - contenedor.barra.PointToScreen(Point.Empty).X + contenedor.soundfield.Width \ 2 - 55
        Dim zona As New Rectangle(x, 20, 60, 12)
        ' Turning the label on must add at least 31 dark pixels to the zone.
        Assert.True(Oscuros(despues, zona) > Oscuros(antes, zona) + 30)
        ' Two pixels left of the text, the box background colour must show.
        Assert.True(Cerca(despues.GetPixel(x - 2, 22), Config.coloresUI.backColorDeTextoEnPantalla3d))
        contenedor.ParentForm.Close()
    End Sub

    <Fact>
    Public Sub CerrarVentanas3dFueraDeOrdenDejaLasDemasEnElManejador()
        ' The main window is made first, so its own views are already counted in antes.
        ventanaPrincipal()
        Dim antes As Integer = Manejadores.Manejador.numero_de_soundField_opengl
        Dim ventanas() As Contenedor_opengl2 = {Nueva3d(), Nueva3d(), Nueva3d()}
        Assert.Equal(antes + 3, Manejadores.Manejador.numero_de_soundField_opengl)
        ventanas(0).ParentForm.Close()
        ventanas(1).ParentForm.Close()
        ' The snapshot is taken while only the third new window is open. Skip(1) passes over slot
        ' 0, because the list is used from index 1.
        Dim abiertas = Manejadores.Manejador.soundField_opengl.Skip(1).Take(Manejadores.Manejador.numero_de_soundField_opengl).ToList()
        ventanas(2).ParentForm.Close()
        Assert.Equal(antes + 1, abiertas.Count)
        Assert.Contains(ventanas(2).soundfield, abiertas)
        Assert.Equal(antes, Manejadores.Manejador.numero_de_soundField_opengl)
    End Sub

End Class
