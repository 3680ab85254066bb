Imports System.IO
Imports OpenTK
Imports OpenTK.Graphics.OpenGL

''' <summary>
''' Config is shared by every test in the process, so a test that switches a global option puts it
''' back before it ends.
''' </summary>
Public Class CoreTests

    <Fact>
    Public Sub SpeakerLevelFallsByInverseSquareAndAirAbsorption()
        Dim modelo As New Model("Prueba")
        modelo.setMaxSpl(120)
        Dim caja As New Speakers(1)
        caja.setModelo(modelo)
        caja.set_crossover_On(False)
        Config.atenuacionDelAire = True
        Config.temperatura = 20
        Config.humedad = 50
        Try
            ' 100 m: -40 dB spreading, and ISO 9613-1 gives 29.7 dB/km at 4 kHz, 20 °C, 50 %.
            Dim nivel As Double = caja.calcula_spl_3d_lentoPARAAPP(New punto3d(100, 0, 0), 4000)
            ' The expected level is 77.03 dB: 2.97 dB is 29.7 dB/km over 0.1 km. Precision 1
            ' rounds both sides to one decimal, so an error under about 0.05 dB passes.
            Assert.Equal(120 - 40 - 2.97, nivel, 1)
        Finally
            ' Reset in Finally, so a failed assert cannot leave air absorption on for later tests.
            ' Temperature and humidity stay as set here.
            Config.atenuacionDelAire = False
        End Try
    End Sub

    <Fact>
    Public Sub LoadedOutlineFillsItsTrianglesAndFollowsTheSpeakerPose()
        ' The asserts below show where this text lands: it gives the first triangle a third point
        ' with z 3 and a g of 20.
        Dim texto As String = "-" & vbLf & "-" & vbLf & "1" & vbLf & "0" & vbLf & "0" & vbLf & "0" & vbLf & "1" & vbLf & "0" & vbLf & "0" & vbLf & "capa" & vbLf &
            "-" & vbLf & "1" & vbLf & "1" & vbLf & "0" & vbLf & "0" & vbLf & "0" & vbLf & "2" & vbLf & "0" & vbLf & "0" & vbLf & "0" & vbLf & "3" & vbLf &
            "-" & vbLf & "10" & vbLf & "20" & vbLf & "30" & vbLf
        Dim modelo As New Model("Prueba")
        Models.leeWireframeYCargaloAModelo(New StringReader(texto), modelo)
        Assert.Equal(3.0, modelo.forma.dibujo.tr(1).p(3).z)
        Assert.Equal(20, modelo.forma.dibujo.tr(1).g)

        Dim caja As New Speakers(1)
        caja.setModelo(modelo)
        caja.forma.setRotacion_z(90)
        caja.forma.setUbicacion(0, 0, 5)
        ' Applies the rotation and position set above to the speaker's own mesh, which is what is
        ' read below.
        caja.actualizar_wireframe()
        ' Turned a quarter counterclockwise, then lifted: (1, 0, 0) lands on (0, 1, 5).
        Dim p As punto3d = caja.forma.dibujo.tr(1).p(1)
        ' Nine decimals absorb the rounding of cos 90°, which is about 6e-17 and not 0.
        Assert.Equal(0.0, p.x, 9)
        Assert.Equal(1.0, p.y, 9)
        Assert.Equal(5.0, p.z, 9)
    End Sub

    <Fact>
    Public Sub LevelsMapOntoTheColourScaleAndClampAtBothEnds()
        Colores_de_spl.inicializar()
        Config.minimoSplParaColores = 70
        Config.rangoDinamicoParaListaDeColoresSPL = 60
        ' With a floor of 70 dB and a 60 dB range, 70 gives pure blue and 70 + 60 = 130 gives pure
        ' red.
        Assert.Equal(System.Drawing.Color.FromArgb(0, 0, 255), Colores_de_spl.get_color_from_spl(70))
        Assert.Equal(System.Drawing.Color.FromArgb(255, 0, 0), Colores_de_spl.get_color_from_spl(130))
        ' 100 dB is halfway up the 60 dB range, and it gives index 500.
        Assert.Equal(500, Colores_de_spl.get_indice_de_color_from_spl(100))
        ' 40 dB is below the 70 dB floor and clamps to index 0; 200 dB is above 130 and clamps to
        ' the top index.
        Assert.Equal(0, Colores_de_spl.get_indice_de_color_from_spl(40))
        Assert.Equal(Colores_de_spl.numeroDeColorMaximo, Colores_de_spl.get_indice_de_color_from_spl(200))
    End Sub

    <Fact>
    Public Sub PointOnATiltedTurnedAudienceBelongsOnlyUpToItsLength()
        Config.Ancho_de_cuadrilatero = 1
        Dim audiencia As New Superficie_de_audiencia
        audiencia.setL(10)
        audiencia.setAncho1(4)
        audiencia.setAncho2(4)
        audiencia.setAlfa(30)
        audiencia.setRotacion(90)
        audiencia.actualizar_puntos()
        ' The far edge's centre, p(2), is scaled toward and past it along the tilted axis.
        Dim fin As punto3d = audiencia.p(2)
        Assert.True(audiencia.pertenece(New punto3d(fin.x * 0.95, fin.y * 0.95, fin.z * 0.95)))
        Assert.False(audiencia.pertenece(New punto3d(fin.x * 1.05, fin.y * 1.05, fin.z * 1.05)))
    End Sub

    <Fact>
    Public Sub MicStandingOnASpeakerIsNotCalculated()
        ' Only the first mic is moved, onto the origin; the second keeps the position the new
        ' project gives it.
        Dim proyecto As Projecto = proyectoNuevo()
        proyecto.speaker(1).setOn(True)
        proyecto.mic(1).setOn(True)
        proyecto.mic(1).image.setUbicacionXYZ(0, 0, 0)
        proyecto.mic(2).setOn(True)
        ' autorizado is read only after this call, which runs once the mics are on and placed.
        proyecto.autorizacionDeMicrofonos()
        Assert.False(proyecto.mic(1).autorizado)
        Assert.True(proyecto.mic(2).autorizado)
    End Sub

    <Fact>
    Public Sub FloorPointShownOnScreenIsFoundAgainUnderTheMouse()
        Dim vista As New SoundField_Open_Gl With {.Width = 400, .Height = 300}
        ' Reading Handle makes the control's window and its current GL context.
        Dim ventana As IntPtr = vista.Handle
        ' The projection and camera that the view sets before it draws.
        GL.Viewport(0, 0, 400, 300)
        GL.MatrixMode(MatrixMode.Projection)
        ' A field of view of 1.04 rad (about 60°), the 4:3 aspect of the 400 × 300 control, and
        ' near and far planes at 1 and 1000.
        GL.LoadMatrix(Matrix4.CreatePerspectiveFieldOfView(1.04F, 400 / 300.0F, 1.0F, 1000.0F))
        GL.MatrixMode(MatrixMode.Modelview)
        With vista.camara
            ' The program's z is up, so its point (x, y, z) is passed to GL as (x, z, -y), with
            ' GL's y axis as the up vector.
            GL.LoadMatrix(Matrix4.LookAt(.ubicacion.x, .ubicacion.z, -.ubicacion.y, .apunta.x, .apunta.z, -.apunta.y, 0, 1, 0))
        End With
        Dim pantalla As System.Drawing.Point = vista.puntoEquivalente2dEnPantalla(New punto3d(3, 2, 0))
        ' Back from the pixel the point was drawn on, so it is found to within a pixel.
        Dim suelo As punto3d = vista.getPuntoEnPisoFromPuntoEnPantalla(pantalla.X, pantalla.Y)
        ' Precision 0 compares after rounding to whole units, which leaves room for the pixel lost
        ' to integer screen coordinates.
        Assert.Equal(3.0, suelo.x, 0)
        Assert.Equal(2.0, suelo.y, 0)
        vista.Dispose()
    End Sub

End Class
